/*
 * Supports printing and the on-screen behaviour of the grids on the ITR-5 return form. Clicking a
 * grid stores it in the shared field TPITRMod1.activeSpread, and the Print menu later reads that
 * field, matches the grid by name and prints it only if it has rows or a positive total. Enter and
 * Leave handlers make a grid three times taller while it has focus and restore it afterwards, and
 * Advance handlers add a row when the user moves forward past a grid's end. The remaining members
 * set toolbar tooltips, re-format two amount boxes, turn integers into Roman numerals and open two
 * fixed web addresses.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using System;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Prints whichever grid was clicked last. Control passes from a grid's MouseDown handler,
        /// which sets TPITRMod1.activeSpread, to this method, which selects a case by that grid's
        /// Name. A grid that is empty, or whose total is zero, produces no output and no message.
        /// </summary>
        private void mnuPrint_Click(object sender, System.EventArgs e)
        {
            // Left null, so the cases that test a row count print with no footer. Only the cases
            // that test a total build a footer of their own.
            string strFooter = null;
            // activeSpread is filled by the grids' MouseDown handlers, so the user must click a
            // grid before choosing Print.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            // The codes follow the Spread print-header syntax: each "/n" starts a new line.
            // ActiveControl.Tag adds a caption taken from whichever control has focus.
            var strHeader = Strings.Trim("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 " + "/n /n" + ActiveControl.Tag + "/n");
            string strSheetName = TPITRMod1.activeSpread.Name;
            // A null name becomes "" and matches no case. A grid whose name is not listed here,
            // such as spr80GGA, which its MouseDown handler can make active, falls through
            // silently.
            switch (strSheetName ?? "")
            {
                case "sprAuditSec":
                    {
                        // The row count is read from the sheet named by the case label, while the
                        // grid printed is activeSpread itself. The two refer to the same grid only
                        // because the label equals activeSpread.Name.
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprManagingCompany":
                    {
                        if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprMemberInfo":
                    {
                        if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprHouseProperty":
                    {
                        // Conversion.Val reads only the leading number, so blank or non-numeric
                        // text gives 0 and nothing prints. For example, "1,250" stops at the comma
                        // and gives 1, which is above 0, so the grid prints.
                        if (Conversion.Val(txtHPTotal.Text) > 0)
                        {
                            // Footer codes: /fz"9" sets the font size to 9, /fb1 turns bold on and
                            // /r right-aligns, followed by the total box's raw text. For example,
                            // "1,250" appears exactly as typed.
                            var strFooter1 = "/fz\"9\"/fb1/rTotal: " + txtHPTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter1);
                        }

                        break;
                    }
                case "sprSTCG4":
                    {
                        if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprDeduct9":
                    {
                        if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprCGDeduct":
                    {
                        // From here to sprITR2SchdTR, each case follows the same rule: print only
                        // when its own total box reads above 0, and put that box's text in the
                        // footer.
                        if (Conversion.Val(txtTotalDeductClaim.Text) > 0)
                        {
                            string strFooter2 = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter2);
                        }

                        break;
                    }
                case "sprSch10AA":
                    {
                        if (Conversion.Val(txtTotal10AA.Text) > 0)
                        {
                            string strFooter3 = "/fz\"9\"/fb1/rTotal:" + txtTotal10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter3);
                        }

                        break;
                    }
                case "sprOSOther":
                    {
                        if (Conversion.Val(txtOtherGrossIncome.Text) > 0)
                        {
                            string strFooter4 = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter4);
                        }

                        break;
                    }
                case "sprO2":
                    {
                        if (Conversion.Val(txtDTAA.Text) > 0)
                        {
                            string strFooter5 = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter5);
                        }

                        break;
                    }
                case "sprSchUD":
                    {
                        if (Conversion.Val(txtUD1.Text) > 0)
                        {
                            string strFooter6 = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter6);
                        }

                        break;
                    }
                case "sprDeduction":
                    {
                        if (Conversion.Val(txtTotalDeduction.Text) > 0)
                        {
                            string strFooter7 = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter7);
                        }

                        break;
                    }
                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(txtSITAXTotal.Text) > 0)
                        {
                            string strFooter8 = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter8);
                        }

                        break;
                    }
                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0)
                        {
                            string strFooter9 = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter9);
                        }

                        break;
                    }
                case "sprTDS16A":
                    {
                        if (Conversion.Val(txtTotalTDS2.Text) > 0)
                        {
                            string strFooter10 = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS2.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter10);
                        }

                        break;
                    }
                case "sprTDS26QB":
                    {
                        if (Conversion.Val(txtTotalTDS3.Text) > 0)
                        {
                            string strFooter11 = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS3.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter11);
                        }

                        break;
                    }
                case "sprTCS":
                    {
                        if (Conversion.Val(txtTotalTCS.Text) > 0)
                        {
                            string strFooter12 = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter12);
                        }

                        break;
                    }
                case "sprITR2SchdTR":
                    {
                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0)
                        {
                            string strFooter13 = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter13);
                        }

                        break;
                    }
                // From here to the end of the switch, the schedule grids are again gated by their
                // sheet's non-empty row count and print without a footer.
                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
            }
        }

        /// <summary>
        /// Each MouseDown handler records which grid was clicked last. mnuPrint_Click relies on
        /// this, and the value remains set until another grid is clicked.
        /// </summary>
        private void sprSchBA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void spr80GGA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGA;
        }

        /// <summary>
        /// The tooltip is assigned again on every hover; repeating SetToolTip simply replaces the
        /// same text.
        /// </summary>
        private void PicFillFrmComputation_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip2.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, System.EventArgs e)
        {
        }

        private void PicImportXML_MouseEnter(object sender, System.EventArgs e)
        {
            // The tip is attached to PicImportJson, whichever control raised this event.
            ToolTip2.SetToolTip(PicImportJson, "Import json File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip2.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip2.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip2.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, System.EventArgs e)
        {
            // DBPath is read at hover time, so the tip shows the folder as it is when the mouse
            // enters.
            ToolTip2.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip2.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip2.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void picValidateXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip2.SetToolTip(picValidateJson, "Validate json File with json Validator [F7]");
        }

        /// <summary>
        /// Conversion.Val turns blank or text into 0. The result goes through
        /// TPITRMod1.RoundNumberToNearest10, and Math.Round then turns it into a whole number, with
        /// halves rounding to even. Writing Text from inside its own TextChanged handler raises the
        /// event again, this time with the already-formatted text.
        /// </summary>
        private void txtTaxPayable_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Convert.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
        }

        /// <summary>
        /// Uses the same parse-and-round sequence as txtTaxPayable, applied to the refund box.
        /// </summary>
        private void txtRefund_TextChanged(object sender, EventArgs e)
        {
            txtRefund.Text = Convert.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }

        /// <summary>
        /// Triples the control's height and brings it to the front so it covers neighbouring
        /// controls while it has focus. For example, a height of 120 becomes 360.
        /// </summary>
        private void MaximiseSpread(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 3.0d);
            sprActiveCintrol.BringToFront();
        }

        /// <summary>
        /// Undoes MaximiseSpread by dividing the height by 3. Because the enlarged height is an
        /// exact multiple of 3, 360 returns to 120. The two calls must stay paired one-to-one, or
        /// the height drifts by a factor of 3 each time.
        /// </summary>
        private void MinimisedSprad(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 3.0d);
        }
        /// <summary>
        /// The grid raises Advance when keyboard navigation runs off the edge of the sheet. When
        /// the move is forward, one more row is added so the user has a new empty row to continue
        /// into.
        /// </summary>
        private void sprAuditSec_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAuditSec_Sheet1.RowCount += 1;
            }
        }

        private void sprAuditSec_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditSec;
        }

        private void sprManagingCompany_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprManagingCompany_Sheet1.RowCount += 1;
            }
        }
        private void sprMemberInfo_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprMemberInfo_Sheet1.RowCount += 1;
            }
        }
        private void sprManagingCompany_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprManagingCompany;
        }

        /// <summary>
        /// Each Enter/Leave pair enlarges the grid while it has focus and restores it when focus
        /// leaves, using MaximiseSpread and MinimisedSprad.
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
        /// Despite the handler names, these two handlers resize sprOtherExemptDetails.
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
            TPITRMod1.activeSpread = sprMemberInfo;
        }
        private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprBusinessActivity_Sheet1.RowCount += 1;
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
        /// Builds a Roman numeral one decimal digit at a time, starting with the units, then the
        /// tens, then the hundreds, prepending each digit's letters. Whatever is left over after
        /// that counts thousands, which are written as leading Ms. bytCase 1 selects uppercase
        /// letters; any other value selects lowercase.
        /// </summary>
        private string FormatRoman(int n, byte bytCase)
        {
            string FormatRoman;
            // Zero has no Roman form, so the method returns the digit "0".
            if (n == 0)
            {
                FormatRoman = "0";
            }
            else
            {
                string strRoman;
                // The seven letters sit in ascending order, I V X L C D M, so for each decimal
                // place intPos points to the "one" letter. intPos+1 gives the "five" letter and
                // intPos+2 gives the next "one" letter up.
                if ((bytCase == 1))
                {
                    strRoman = "IVXLCDM";
                }
                else
                {
                    strRoman = "ivxlcdm";
                }

                // Negative input is converted from its absolute value and given a "-" sign at the
                // end. int.MinValue makes Math.Abs throw an OverflowException.
                int lngNumber = (int)Math.Abs(n);
                string strDigit = "";
                // intPos takes the values 1, 3 and 5 (units, tens, hundreds) and then the loop
                // stops, so exactly three digits are handled here.
                int intPos = 1;
                do
                {
                    // Removes the lowest decimal digit. For example, for 1994 the first pass takes
                    // 4 and leaves 199.
                    int lngMyDigit = (int)(lngNumber % 10);
                    lngNumber = (int)(lngNumber / 10);
                    switch (lngMyDigit)
                    {
                        case 0:
                        case 1:
                        case 2:
                        case 3:
                            {
                                // Digits 0 to 3: padding to the current length plus the digit
                                // prepends that many "one" letters. For example, 3 in the units
                                // place gives "III", and 0 adds nothing.
                                strDigit = strDigit.PadLeft(lngMyDigit + Strings.Len(strDigit), Convert.ToChar(Strings.Mid(strRoman, intPos, 1)));
                                break;
                            }
                        case 4:
                            {
                                // Digit 4 takes two adjacent letters, the "one" then the "five",
                                // giving "IV", "XL" or "CD".
                                strDigit = Strings.Mid(strRoman, intPos, 2) + strDigit;
                                break;
                            }
                        case 5:
                        case 6:
                        case 7:
                        case 8:
                            {
                                // Digits 5 to 8: the "five" letter comes first, followed by (digit
                                // - 5) "one" letters, so 8 in the tens place gives "LXXX".
                                strDigit = Strings.Mid(strRoman, intPos + 1, 1) + strDigit.PadLeft(lngMyDigit - 5 + Strings.Len(strDigit), Convert.ToChar(Strings.Mid(strRoman, intPos, 1)));
                                break;
                            }
                        case 9:
                            {
                                // Digit 9 is the "one" letter followed by the next "one" letter
                                // up, giving "IX", "XC" or "CM".
                                strDigit = Strings.Mid(strRoman, intPos, 1) + Strings.Mid(strRoman, intPos + 2, 1) + strDigit;
                                break;
                            }
                    }
                    intPos = intPos + 2;
                }
                while (!(intPos > 5));
                // Whatever remains after three digits counts thousands, prepended as that many Ms.
                // Tracing 1994: the digits give IV, then XC, then CM, forming "CMXCIV", and the
                // leftover 1 makes it "MCMXCIV". 12000 yields twelve Ms.
                strDigit = strDigit.PadLeft((int)(lngNumber + Strings.Len(strDigit)), 'M');
                if (n < 0)
                {
                    strDigit = "-" + strDigit;
                }

                FormatRoman = strDigit;
            }

            return FormatRoman;
        }

        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            // Passes a fixed web address to Process.Start so the operating system opens it with
            // its default handler.
            Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void Label351_Click(object sender, EventArgs e)
        {
            // Opens another fixed PDF address in the same way.
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-06/CBDT_e-Filing_ITR%205_Validation%20Rules_V%201.0.pdf#");
        }
    }
}
