/*
 * Prints a preview of whichever spreadsheet on this ITR-3 form was last activated, as recorded in
 * TPITRMod1.activeSpread, by passing it to TPITRMod1.PrintSpreadSheet. A heading with the assessee
 * name, assessment year, return type and the active control's Tag is built once. A switch on the
 * spread's Name then decides whether anything prints and whether a footer total goes with it.
 * List-style sheets print only when they have non-empty rows, while total-bearing sheets print
 * only when a matching total textbox holds a positive value, and that text becomes the footer.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
		
		
		/// <summary>
		/// Prints silently or not at all: an empty sheet, a zero total or a spread name missing
		/// from the switch produces no output and no message, so the only feedback shown is the
		/// missing-sheet prompt.
		/// </summary>
		private void mnuPreview_Click(object sender, EventArgs e)
        {
            
            // Stays null for every case that does not assign it, so those sheets reach
            // PrintSpreadSheet with a null third argument and carry no total line.
            string strFitTOWidth = null;
            // activeSpread is set elsewhere when a sheet is clicked; until then there is nothing
            // to print, so the user is told to select a sheet first.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // ActiveControl.Tag is typed object, so the VB runtime's AddObject joins it to the
            // string and the result is converted back with Conversions.ToString; the "/n" markers
            // are embedded in the text and passed on unchanged to PrintSpreadSheet.
            string strHeading = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 /n /n", ActiveControl.Tag), "/n"));
            // The switch matches the control's designer Name exactly, so renaming a spread control
            // makes its preview silently do nothing.
            string ctrlname = TPITRMod1.activeSpread.Name;
            switch (ctrlname)
            {
                // NonEmptyRowCount of the matching sheet model gates printing; with zero filled
                // rows the case just breaks.
                case "sprAuditSec":
                    if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprBusinessActivity":
                    if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprGoodsTraded":
                    if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprFinishedProduct":
                    if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprRawmaterial":
                    if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // Unlike the other total-bearing cases, salary prints with no check, so the footer
                // shows whatever txtSalaryIncome holds, even blank text.
                case "sprSalary":
                    // The footer pairs a formatting prefix with the total text, so for a salary
                    // income of 250000 the third argument becomes the prefix followed by "Total:
                    // 250000".
                    strFitTOWidth = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    break;
                // House property also prints unconditionally, with its footer built from
                // txtHousePropIncome in the same way as salary.
                case "sprHouseProperty":
                    strFitTOWidth = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    break;
                case "sprSTCG3":
                    if (sprITRDetails_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprSTCG4":
                    if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprDeduct9":
                    if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprCGDeduct":
                    // Conversion.Val reads only the leading numeric part of the text, so "" or "0"
                    // gives 0.0 and skips printing, "1200" gives 1200.0 and prints, and "1,200"
                    // stops at the comma and gives 1.0, which still prints; the footer always uses
                    // the raw text.
                    if (Conversion.Val(txtTotalDeductClaim.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // Other-sources income follows the same rule: printed only when
                // txtOtherGrossIncome parses above zero, with that text as the total.
                case "sprOSOther":
                    if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprOS2":
                    if (Conversion.Val(txtDTAA.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // From here on, each total-bearing case has its own textbox; a negative value such
                // as "-50" parses below zero and suppresses the preview as a zero would.
                case "sprSchUD":
                    if (Conversion.Val(txtUD1.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // The deduction sheet is gated on txtTotalDeduction, so a filled sheet whose total
                // field is still empty will not print.
                case "sprDeduction":
                    if (Conversion.Val(txtTotalDeduction.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprIncChargebleIT3":
                    if (Conversion.Val(txtSITAXTotal.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprSchIFPartenerDetail":
                    if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // The tax-paid sheets (advance tax, TDS, TCS) each check their own summary textbox
                // rather than the sheet's rows.
                case "sprAdvanceTax":
                    if (Conversion.Val(txtTotalAdvanceTax.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprTDS16":
                    if (Conversion.Val(txtTotalTDS16.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprTDS16A":
                    if (Conversion.Val(txtTDS16A.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // The 26QB TDS sheet takes its total from txtSellerTDS, which is printed verbatim
                // after "Total:".
                case "sprTDS26QB":
                    if (Conversion.Val(txtSellerTDS.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprTCS":
                    if (Conversion.Val(txtTotalTCS.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // For Schedule 10AA and the FSI tax-relief sheet, the gate and the footer both
                // come from the totals fields named below.
                case "sprSch10AA":
                    if (Conversion.Val(txtTotalSch10AA.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtTotalSch10AA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprITR2SchdTR":
                    if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0)
                    {
                        strFitTOWidth = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // The remaining cases are row-gated only and pass strFitTOWidth as null, so they
                // print without a total line.
                case "sprSchBA":
                    if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprMinorIncome":
                    if (sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprITR2SchdFSI":
                    if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // The foreign-asset sheets FAA to FAG each check their own sheet model; an empty
                // one is skipped while the others still print when selected.
                case "sprITR2SchFAC":
                    if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprITR2SchFAD":
                    if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprITR2SchFAE":
                    if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprITR2SchFAF":
                    if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprITR2SchFAG":
                    if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprSchITR2FAA":
                    if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                case "sprITR2SchFAB":
                    if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // Co-owner and tenant sheets are row-gated like the rest; a non-empty sheet prints
                // with the shared heading and no footer.
                case "sprITR2CoOwnerProp":
                    if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
                // There is no default branch, so any spread not listed here, even a filled one,
                // produces no preview.
                case "sprTenantDetails":
                    if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeading, strFitTOWidth);
                    }
                    break;
            }
        }
    }
}
