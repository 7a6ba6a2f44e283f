/*
 * Handles printing, resizing, row growth and hover tips for the spreadsheet grids on this
 * return-entry form, plus a Roman numeral formatter and two labels that open web documents.
 * Mouse-down on a grid stores that grid in the shared TPITRMod1.activeSpread. mnuPrint_Click later
 * reads that field, matches the grid by its control Name, and passes it to
 * TPITRMod1.PrintSpreadSheet with a header built from the assessee name, the year string and the
 * focused control's Tag. A grid must therefore be clicked before printing. Entering a grid triples
 * its height and leaving it divides by three, so Enter and Leave must arrive in pairs for the grid
 * to return to its size.
 */
using System;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Prints the grid that was last clicked, but only if it passes a gate. Some cases need the
        /// sheet's NonEmptyRowCount above 0; others need a positive value in a matching total
        /// textbox. A grid whose Name has no case, such as spr80GGA, prints nothing and shows no
        /// message.
        /// </summary>
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            // Stays null for every row-count case, so PrintSpreadSheet receives null there; only
            // the total-gated cases fill it in.
            string formula = null;
            // Until some grid's MouseDown has stored itself here, the field can be null; the user
            // is then prompted and nothing is printed.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // Tag is an object, so Operators.AddObject joins it to the string. The trailing header
            // text depends on whichever control has focus when Print is chosen, not on
            // activeSpread.
            string Header = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 /n /n", this.ActiveControl.Tag), "/n"));
            // Cases are matched on the Name string, so renaming a grid in the designer drops it
            // out of printing without any error.
            string name = TPITRMod1.activeSpread.Name;
            switch (name)
            {
                case "sprAuditSec":
                    // Row-count gate: a sheet with no non-empty rows is skipped.
                    if (this.sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprManagingCompany":
                    if (this.sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprMemberInfo":
                    if (this.sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprBusinessActivity":
                    if (this.sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprGoodsTraded":
                    if (this.sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprFinishedProduct":
                    if (this.sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprRawmaterial":
                    if (this.sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprHouseProperty":
                    // Val reads the leading number of the text, and blank or non-numeric text
                    // gives 0. For example, "12500" gives 12500 > 0, so the grid prints with a
                    // formula ending "Total: 12500". A zero or negative total skips printing even
                    // when the grid has rows.
                    if (Conversion.Val(this.txtHPTotal.Text) > 0.0)
                    {
                        // The formatting prefix is passed through unchanged. Only this case has a
                        // space after "Total:".
                        formula = "/fz\"9\"/fb1/rTotal: " + this.txtHPTotal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprSTCG4":
                    if (this.sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprDeduct9":
                    if (this.sprDeduct9_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprCGDeduct":
                    // Same total-gated pattern as sprHouseProperty, with the gate and printed
                    // total both taken from the named textbox.
                    if (Conversion.Val(this.txtTotalDeductClaim.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtTotalDeductClaim.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprSch10AA":
                    if (Conversion.Val(this.txtTotal10AA.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtTotal10AA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprOSOther":
                    if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtOtherGrossIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprO2":
                    if (Conversion.Val(this.txtDTAA.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtDTAA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprSchUD":
                    if (Conversion.Val(this.txtUD1.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtUD1.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprDeduction":
                    if (Conversion.Val(this.txtTotalDeduction.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtTotalDeduction.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprIncChargebleIT3":
                    if (Conversion.Val(this.txtSITAXTotal.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtSITAXTotal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprAdvanceTax":
                    if (Conversion.Val(this.txtTotalAdvanceTax.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtTotalAdvanceTax.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprTDS16A":
                    if (Conversion.Val(this.txtTotalTDS2.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTDS2.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprTDS26QB":
                    if (Conversion.Val(this.txtTotalTDS3.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTDS3.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprTCS":
                    if (Conversion.Val(this.txtTotalTCS.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTCS.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2SchdTR":
                    if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0.0)
                    {
                        formula = "/fz\"9\"/fb1/rTotal:" + this.txtTotTaxOnFSI.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                // From here on, every remaining case uses the row-count gate again.
                case "sprSchBA":
                    if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2SchdFSI":
                    if (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2SchFAC":
                    if (this.sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2SchFAD":
                    if (this.sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2SchFAE":
                    if (this.sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2SchFAF":
                    if (this.sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2SchFAG":
                    if (this.sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprSchITR2FAA":
                    if (this.sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2SchFAB":
                    if (this.sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprITR2CoOwnerProp":
                    if (this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
                case "sprTenantDetails":
                    if (this.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, formula);
                    }
                    break;
            }
        }

        /// <summary>
        /// Records this grid for mnuPrint_Click. No print case matches spr80GGA, so clicking it and
        /// then Print does nothing.
        /// </summary>
        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSchBA;
        }

        private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GGA;
        }

        /// <summary>
        /// Tooltip text is set each time the pointer enters. The bracketed key names here are only
        /// display text.
        /// </summary>
        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// The tip is attached to PicImportJson rather than to the sender, so it appears when the
        /// pointer is over PicImportJson.
        /// </summary>
        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.PicImportJson, "Import json File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            // Built on every hover, so the tip shows the current value of TPITRMod1.DBPath.
            this.ToolTip2.SetToolTip(this.PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.PicValidateData, "Validate Data [F4]");
        }

        private void picValidateXML_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.picValidateJson, "Validate json File with json Validator [F7]");
        }

        /// <summary>
        /// Rewrites its own text: the value is parsed with Val, passed through
        /// RoundNumberToNearest10 and Math.Round, then turned back into a string. Assigning Text
        /// here can raise TextChanged again, and the second pass re-rounds an already rounded
        /// value.
        /// </summary>
        private void txtTaxPayable_TextChanged(object sender, EventArgs e)
        {
            this.txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTaxPayable.Text))));
        }

        private void txtRefund_TextChanged(object sender, EventArgs e)
        {
            // Same self-rounding rule as txtTaxPayable, applied to the refund box.
            this.txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtRefund.Text))));
        }

        /// <summary>
        /// Triples the height; the checked cast throws OverflowException instead of wrapping. For
        /// example, 120 becomes 360. BringToFront raises the grid above its siblings so the
        /// enlarged grid covers the controls beneath it.
        /// </summary>
        private void MaximiseSpread(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 3.0));
            sprActiveCintrol.BringToFront();
        }

        private void MinimisedSprad(Control sprActiveCintrol)
        {
            // Divides by three and rounds. After a matching MaximiseSpread the height is an exact
            // multiple of 3, so 360 returns to 120. Without that prior enlarge, 100 becomes 33 and
            // the grid shrinks. The z-order is left as it is.
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 3.0));
        }

        private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward past the sheet's edge. One row is
            // then appended, for example RowCount 5 becomes 6, giving an empty row to move into.
            // Moving backward adds nothing.
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.sprAuditSec_Sheet1;
                int rowCount = sheet1.RowCount;
                sheet1.RowCount = checked(rowCount + 1);
            }
        }

        private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprAuditSec;
        }

        private void sprManagingCompany_Advance(object sender, AdvanceEventArgs e)
        {
            // Same row-append rule as sprAuditSec.
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.sprManagingCompany_Sheet1;
                int rowCount = sheet1.RowCount;
                sheet1.RowCount = checked(rowCount + 1);
            }
        }

        private void sprMemberInfo_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.sprMemberInfo_Sheet1;
                int rowCount = sheet1.RowCount;
                sheet1.RowCount = checked(rowCount + 1);
            }
        }

        private void sprManagingCompany_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprManagingCompany;
        }

        /// <summary>
        /// Pairs the two resize helpers on focus, so the grid is tall only while it holds focus.
        /// </summary>
        private void sprOS2_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOS2);
        }

        private void sprOS2_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOS2);
        }

        private void sprMemberInfo_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprMemberInfo);
        }

        private void sprMemberInfo_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprMemberInfo);
        }

        /// <summary>
        /// These handlers resize sprOtherExemptDetails, whichever control raised them.
        /// </summary>
        private void sprExempt_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOtherExemptDetails);
        }

        private void sprExempt_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOtherExemptDetails);
        }

        private void sprMemberInfo_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprMemberInfo;
        }

        /// <summary>
        /// Same row-append rule for the business activity sheet.
        /// </summary>
        private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet1 = this.sprBusinessActivity_Sheet1;
                int rowCount = sheet1.RowCount;
                sheet1.RowCount = checked(rowCount + 1);
            }
        }

        private void sprITR2SchFAE_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAF;
        }

        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAG;
        }

        /// <summary>
        /// Each foreign-asset schedule grid below uses the same Enter/Leave pairing, and each must
        /// keep both handlers wired to stay balanced.
        /// </summary>
        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FAA);
        }

        private void sprSchITR2FA2_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA2);
        }

        private void sprSchITR2FA2_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA2);
        }

        private void sprSchITR2FA3_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA3);
        }

        private void sprSchITR2FA3_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA3);
        }

        private void sprSchITR2FA4_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA4);
        }

        private void sprSchITR2FA4_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA4);
        }

        private void sprITR2SchFAB_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAB);
        }

        private void sprITR2SchFAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAC);
        }

        private void sprITR2SchFAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAC);
        }

        private void sprITR2SchFAD_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAD);
        }

        private void sprITR2SchFAF_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAF);
        }

        private void sprITR2SchFAG_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAG);
        }

        /// <summary>
        /// Converts n to a Roman numeral string, building it one decimal digit at a time from the
        /// units upward and prepending each result.
        /// </summary>
        private string FormatRoman(int n, byte bytCase)
        {
            string functionReturnValue;
            // Zero has no Roman form, so "0" is returned.
            if (n == 0)
            {
                functionReturnValue = "0";
            }
            else
            {
                string strRoman;
                // A bytCase of 1 gives upper case; every other value gives lower case.
                if (bytCase == 1)
                {
                    // The letters are in ascending order. For the digit at intPos, position intPos
                    // holds its one, intPos+1 its five, and intPos+2 its ten.
                    strRoman = "IVXLCDM";
                }
                else
                {
                    strRoman = "ivxlcdm";
                }
                // Works on the magnitude. Math.Abs throws OverflowException for int.MinValue.
                int intRem = Math.Abs(n);
                string funcStr = "";
                int intPos = 1;
                // Runs three times, with intPos at 1, 3 and 5, for units, tens and hundreds;
                // intRem keeps the digits not yet handled.
                do
                {
                    int intNum = intRem % 10;
                    intRem = intRem / 10;
                    int intNum2 = intNum;
                    if (intNum2 >= 0 & intNum2 <= 3)
                    {
                        // Digits 0 to 3 prepend that many copies of the one letter by padding to
                        // the current length plus intNum. For example, 3 in the units gives "III",
                        // and 0 adds nothing.
                        funcStr = funcStr.PadLeft(checked(intNum + Strings.Len(funcStr)), Conversions.ToChar(Strings.Mid(strRoman, intPos, 1)));
                    }
                    else if (intNum2 == 4)
                    {
                        // Digit 4 takes the one and five letters together, such as "IV", or "XL"
                        // in the tens.
                        funcStr = Strings.Mid(strRoman, intPos, 2) + funcStr;
                    }
                    else if (intNum2 >= 5 & intNum2 <= 8)
                    {
                        // Digits 5 to 8 put the five letter first, followed by intNum-5 ones. For
                        // example, 7 gives "V" then "II", which is "VII".
                        funcStr = checked(Strings.Mid(strRoman, intPos + 1, 1) + funcStr.PadLeft(intNum - 5 + Strings.Len(funcStr), Conversions.ToChar(Strings.Mid(strRoman, intPos, 1))));
                    }
                    else if (intNum2 == 9)
                    {
                        // Digit 9 is the one letter followed by the ten letter, for example "CM"
                        // in the hundreds.
                        funcStr = Strings.Mid(strRoman, intPos, 1) + Strings.Mid(strRoman, checked(intPos + 2), 1) + funcStr;
                    }
                    intPos = checked(intPos + 2);
                }
                while (intPos <= 5);
                // What remains after three digits is the thousands count, written as that many 'M'
                // in both cases. Tracing 1449: units 9 gives "IX", tens 4 gives "XLIX", hundreds 4
                // gives "CDXLIX", and the remaining 1 gives "MCDXLIX".
                funcStr = funcStr.PadLeft(checked(intRem + Strings.Len(funcStr)), 'M');
                // The sign is added after converting the magnitude, so -7 gives "-VII".
                if (n < 0)
                {
                    funcStr = "-" + funcStr;
                }
                functionReturnValue = funcStr;
            }

            return functionReturnValue;
        }

        /// <summary>
        /// Hands a fixed web address to Process.Start, which opens it with the system's default
        /// handler for that address.
        /// </summary>
        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Opens another fixed web document the same way as lblDSCUseManual_Click.
        /// </summary>
        private void Label351_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-06/CBDT_e-Filing_ITR%205_Validation%20Rules_V%201.0.pdf#");
        }
    }
}
