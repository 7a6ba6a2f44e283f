/*
 * Handles the context-menu commands (insert row, delete row, preview) and the focus events for
 * several spread grids on the ITR-2 form, all keyed to the shared TPITRMod1.activeSpread
 * reference. Each spread's Enter handler passes that spread to TPITRMod1.MaximiseSpread, and its
 * Leave handler passes it to TPITRMod1.MinimisedSprad. Deleting rows or columns goes through
 * TPITRMod1 and then calls the _Change handler of the affected spread with null arguments, so that
 * handler runs again on the reduced data. Preview builds a print header from the assessee name,
 * assessment year and the active control's Tag. It prints the active spread only when that sheet
 * has something to show.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        /// <summary>
        /// Insert acts on whichever spread TPITRMod1.activeSpread currently points to, not on the
        /// control that raised the menu; the reference is read without a null check here.
        /// </summary>
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        /// <summary>
        /// Every Enter/Leave pair below uses the same pattern: Enter passes the spread to
        /// TPITRMod1.MaximiseSpread and Leave passes it to TPITRMod1.MinimisedSprad. Each new
        /// spread that should behave this way needs both handlers wired the same way.
        /// </summary>
        private void sprTDS16_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16);
        }

        private void sprTDS16_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16);
        }

        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16A);
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS26QB);
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTCS);
        }

        /// <summary>
        /// Removes data from the active spread and then runs that spread's _Change handler, so
        /// anything it derives is computed from the remaining rows. The handler reads
        /// activeSpread.Name directly, so a spread must already have been made active before this
        /// menu is used.
        /// </summary>
        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // CompareString with false performs a binary, case-sensitive comparison and returns 0
            // on a match. A spread named "sprhouseproperty" in a different case would therefore
            // not match and would fall through to row deletion.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                // The house-property grid is edited by column rather than by row. Deletion runs
                // only while the sheet has more than two columns; with two or fewer columns the
                // command does nothing and still returns.
                if (sprHouseProperty_Sheet1.ColumnCount > 2)
                {
                    TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                    // sprHouseProperty_Change is given a real ChangeEventArgs built on a new
                    // SpreadView of sprHouseProperty for row 0, column 1, rather than nulls. That
                    // handler may read its event arguments, unlike the row-based handlers called
                    // below.
                    sprHouseProperty_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
                }
                // Return here so that the row-deletion path below never runs for the
                // house-property grid, even when the column guard above skipped the deletion.
                return;
            }

            // Rows are deleted before the name is read. The follow-up handler chosen by name
            // therefore sees the sheet with its rows already removed.
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            string name = TPITRMod1.activeSpread.Name;

            // Each branch maps a spread name to its _Change handler and passes null sender and
            // args. A spread whose name is not listed (for example sprSchBA or spr80DD) still
            // loses its rows, but no handler runs afterwards. A newly added spread that derives
            // values must be added to this chain.
            if (Operators.CompareString(name, "sprSalary", false) == 0)
            {
                sprSalary_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprOtherExemptDetails", false) == 0)
            {
                sprOtherExemptDetails_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprEmtDTAA", false) == 0)
            {
                sprEmtDTAA_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprITR2SchdTR", false) == 0)
            {
                sprITR2SchdTR_Change(null, null);
            }
            else if (Operators.CompareString(name, "spr80GGC", false) == 0)
            {
                spr80GGC_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprVDA", false) == 0)
            {
                sprVDA_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprPTI", false) == 0)
            {
                sprPTI_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprInt80EEB", false) == 0)
            {
                sprInt80EEB_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprInt80EEA", false) == 0)
            {
                sprInt80EEA_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprHPInterest", false) == 0)
            {
                sprHPInterest_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprInt80EE", false) == 0)
            {
                sprInt80EE_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprITRDetails", false) == 0)
            {
                sprITRDetails_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprInt80E", false) == 0)
            {
                sprInt80E_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprOtherAllowanceDetails", false) == 0)
            {
                sprOtherAllowanceDetails_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprOSOther", false) == 0)
            {
                sprOSOther_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprDTAA", false) == 0)
            {
                spros2_Change(null, null);
            }
            else if (Operators.CompareString(name, "spr80GA", false) == 0)
            {
                spr80GA_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprOS2", false) == 0)
            {
                spros2_Change(null, null);
            }
            else if (Operators.CompareString(name, "spr80GB", false) == 0)
            {
                spr80GB_Change(null, null);
            }
            else if (Operators.CompareString(name, "spr80GC", false) == 0)
            {
                spr80GC_Change(null, null);
            }
            else if (Operators.CompareString(name, "spr80GD", false) == 0)
            {
                spr80GD_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprIncChargebleIT3", false) == 0)
            {
                sprIncChargebleIT3_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprAdvanceTax", false) == 0)
            {
                sprAdvanceTax_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprTDS16", false) == 0)
            {
                sprTDS16_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprTDS16A", false) == 0)
            {
                sprTDS16A_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprTDS26QB", false) == 0)
            {
                sprTDS26QB_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprCG112A", false) == 0)
            {
                sprCG112A_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprCG115AD", false) == 0)
            {
                sprCG115AD_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprCGDeduction54", false) == 0)
            {
                sprCGDeduction54_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprCGDeduction54B", false) == 0)
            {
                sprCGDeduction54B_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprCGDeduction54F", false) == 0)
            {
                sprCGDeduction54F_Change(null, null);
            }
            else if (Operators.CompareString(name, "sprCGDeduction115F", false) == 0)
            {
                sprCGDeduction115F_Change(null, null);
            }
            else if (Operators.CompareString(name, "spr80CDetails", false) == 0)
            {
                spr80CDetails_Change(null, null);
            }
            else if (Operators.CompareString(name, "spr80cccPensionfund", false) == 0)
            {
                spr80cccPensionfund_Change(null, null);
            }
        }

        /// <summary>
        /// Prints the active spread with a header describing the return. Most sheets print only
        /// when their related total text box holds a positive value; schedule grids print only when
        /// they contain at least one non-empty row.
        /// </summary>
        private void mnuPreview_Click(object sender, EventArgs e)
        {
            // Stays null for the schedule grids, which print with only the common header. The
            // total-based cases set it to a bold, right-aligned "Total:" line before printing.
            string extraPageInfo = null;

            // activeSpread is null until some spread has been entered, so the user is told to
            // click a sheet first and nothing is printed.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // The Tag of the currently focused control is an object, so it is joined to the header
            // text with the late-bound Operators.AddObject and then converted back to a string.
            // The "/n" sequences are Spread print-header control codes for new lines, so the name,
            // assessment year, "ITR-2" label and Tag each appear on separate lines.
            string pageInfo = Conversions.ToString(
                Operators.AddObject(
                Operators.AddObject(
                    "/n /n Assessee Name : " + txtFullName.Text +
                    "/n /n A. Y.  : " + TPITRMod1.strAY +
                    "/n /n Return of Income : ITR-2 /n /n",
                    ActiveControl.Tag), "/n"));

            // The switch compares the name case-sensitively. A spread whose name has no case here
            // produces no printout and no message.
            string name = TPITRMod1.activeSpread.Name;

            switch (name)
            {
                case "sprSalary":
                    // Conversion.Val reads the leading numeric part of the text and yields 0 for
                    // empty or non-numeric text. For example, "250" gives 250, so the Total line
                    // is added, while "" gives 0.
                    if (Conversion.Val(txtSalaryIncome.Text) > 0.0)
                    {
                        // "/fz\"9\"" sets font size 9, "/fb1" turns bold on and "/r" right-aligns,
                        // so the total prints as a bold right-hand line.
                        extraPageInfo = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text;
                    }
                    // Unlike the other total-based cases, the salary sheet is printed whether or
                    // not its total is positive; only the Total line depends on the value.
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    break;
                case "sprHouseProperty":
                    // From here on, each total-based case prints only when its total exceeds 0. A
                    // zero, empty or non-numeric total skips printing entirely instead of printing
                    // without a Total line.
                    if (Conversion.Val(txtHousePropIncome.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // The extra text in these cases has no space after "Total:", unlike the salary and
                // house-property cases.
                case "sprCGDeduct":
                    if (Conversion.Val(txtTotalDeductClaim.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprOSOther":
                    if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // The DTAA sheet is gated on txtDTAA. Each case reads its own text box, so the
                // pairing of spread to text box has to stay in step if either is renamed.
                case "sprDTAA":
                    if (Conversion.Val(txtDTAA.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprDeduction":
                    if (Conversion.Val(txtTotalDeduction.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "spr80GA":
                    if (Conversion.Val(txtELgAmtDonationA.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "spr80GB":
                    if (Conversion.Val(txtELgAmtDonationB.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "spr80GC":
                    if (Conversion.Val(txtELgAmtDonationC.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "spr80GD":
                    if (Conversion.Val(txtELgAmtDonationD.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // Schedule SI prints when txtSITAXTotal is positive.
                case "sprIncChargebleIT3":
                    if (Conversion.Val(txtSITAXTotal.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprAdvanceTax":
                    if (Conversion.Val(txtTotalAdvanceTax.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprTDS16":
                    if (Conversion.Val(txtTotalTDS16.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprTDS16A":
                    if (Conversion.Val(txtTDS16A.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // The 26QB TDS sheet is gated on the seller TDS text box, so it prints only when
                // that amount is above 0.
                case "sprTDS26QB":
                    if (Conversion.Val(txtSellerTDS.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprITR2SchdTR":
                    if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0)
                    {
                        extraPageInfo = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // The schedule grids have no total text box, so they are gated on the sheet's
                // NonEmptyRowCount instead. A sheet with no filled rows is silently skipped, and
                // extraPageInfo stays null for the print call.
                case "sprSchBA":
                    if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprMinorIncome":
                    if (sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // The foreign-asset and foreign-income schedule sheets below all use the same
                // non-empty-row test on their own Sheet1 object.
                case "sprITR2SchdFSI":
                    if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprITR2SchFAC":
                    if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprITR2SchFAD":
                    if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprITR2SchFAE":
                    if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprITR2SchFAF":
                    if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprITR2SchFAG":
                    if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprSchITR2FAA":
                    if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprITR2SchFAB":
                    if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // The co-owner and tenant grids print only when their sheet has at least one
                // non-empty row.
                case "sprITR2CoOwnerProp":
                    if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprTenantDetails":
                    if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // The short-term capital gain grids are each checked on their own sheet, so one
                // can print while the other is skipped.
                case "sprSTCG1":
                    if (sprSTCG1_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprSTCG2":
                    if (sprSTCG2_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprDeduct7":
                    if (sprDeduct7_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                case "sprDeduct8":
                    if (sprDeduct8_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // The 80GGC sheet is gated on its row count here, while the row-deletion chain
                // above routes the same name to spr80GGC_Change.
                case "spr80GGC":
                    if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
                // spr80DD is the last case handled. Any other active spread name falls out of the
                // switch without printing or showing any message.
                case "spr80DD":
                    if (spr80DD_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, pageInfo, extraPageInfo);
                    }
                    break;
            }
        }
    }
}
