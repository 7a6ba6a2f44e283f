/*
 * Drives one part of the ITR-7 entry form: printing whichever spreadsheet grid the user last
 * clicked, growing some grids as data is entered, recalculating house-property columns, jumping
 * from a validation list to the field it names, and keeping the tax-paid, payable and refund boxes
 * in step. The MouseDown handlers and mnuPrint_Click share one piece of state,
 * TPITRMod1.activeSpread: each MouseDown stores its grid there, and printing reads it back, so a
 * grid must be clicked before Print does anything. The text-box handlers form a chain: changing
 * txtTaxPayable from the taxes-paid handler raises txtTaxPayable_TextChanged, which rewrites the
 * value in rounded form.
 */
using System;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Win32;
using System.Linq;
using FarPoint.Win;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using static ElveTra.TPITRMod1;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        private void mnuPrint_Click(object sender, System.EventArgs e)
        {
            // Stays null for grids that print without a total line; only the total-driven cases
            // below set it before printing.
            string ExtraInfo = default;
            // activeSpread is set only by the grids' MouseDown handlers, so it stays null until
            // the user has clicked a grid.
            if(TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            // The print header is built from the assessee name, TPITRMod1.strAY, the return type
            // and the Tag of the control that has focus (normally the grid just clicked). The /n
            // sequences are Spread print-header codes for line breaks, not C# escapes. The object
            // operators are used because Tag is typed as object.
            string PreText = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n", this.ActiveControl.Tag), "/n"));
            // Matches on the Name of the grid that was clicked. Grids with no case here, such as
            // sprITRDetails or sprRegApprUnderITADtls, fall through without printing and without
            // any message.
            switch (TPITRMod1.activeSpread.Name)
            {
                // This case checks the row count of sprProjectOrInstDtls_Sheet1, which is the grid
                // that sprAuditSec_MouseDown stores as active.
                case "sprAuditSec":
                    {
                        // Row-based cases print only when the sheet has at least one non-empty
                        // row. An empty sheet is skipped silently, with no message to the user.
                        if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprAuditDetails":
                    {
                        if (sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprOtherDetailB1":
                    {
                        if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprAmtAccumulatedDetail":
                    {
                        if (sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }
                        break;
                    }

                case "sprSchKPartB":
                    {
                        if (sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprSchKPartC":
                    {
                        if (sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprSchKPartD":
                    {
                        if (sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprSchKPartE":
                    {
                        if (sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprSchLAuthorName":
                    {
                        if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprSchLNamePY":
                    {
                        if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }
                        break;
                    }

                case "sprSchLContribution":
                    {
                        if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprSchLRelativesName":
                    {
                        if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprHouseProperty":
                    {
                        // Total-based cases test a form text box instead of the grid's rows.
                        // Conversion.Val reads only the leading number, so an empty or non-numeric
                        // box gives 0 and nothing is printed. For example, "4500" passes the test,
                        // while "" or "abc" does not.
                        if ((Conversion.Val(txtHousePropIncome.Text) > 0d))
                        {
                            // The footer uses Spread header codes: /fz"9" sets a 9-point font,
                            // /fb1 turns on bold and /r aligns right. The result is a bold,
                            // right-aligned line such as "Total: 4500" printed under the grid.
                            ExtraInfo = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprOSOther":
                    {
                        if ((Conversion.Val(txtOtherGrossIncome.Text) > 0d))
                        {
                            ExtraInfo = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                // This grid is matched on purpose but never printed, so Print does nothing while
                // it is the active grid.
                case "sprIncChargebleIT3":
                    {
                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if ((Conversion.Val(txtTotalSATax.Text) > 0d))
                        {
                            ExtraInfo = "/fz\"9\"/fb1/rTotal:" + txtTotalSATax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }
                        break;
                    }

                case "sprTDS16":
                    {
                        if ((Conversion.Val(txtTotalTDS16.Text) > 0d))
                        {
                            ExtraInfo = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if ((Conversion.Val(txtTDS16A.Text) > 0d))
                        {
                            ExtraInfo = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if ((Conversion.Val(txtSellerTDS.Text) > 0d))
                        {
                            ExtraInfo = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if ((Conversion.Val(txtTotalTCS.Text) > 0d))
                        {
                            ExtraInfo = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprITR2SchdTR":
                    {
                        if ((Conversion.Val(txtTotTaxOnFSI.Text) > 0d))
                        {
                            ExtraInfo = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }
                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }

                        break;
                    }

                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, PreText, ExtraInfo);
                        }
                        break;
                    }
            }
        }

        /// <summary>
        /// Handles Spread's Advance event, raised when focus tries to move past the edge of the
        /// sheet. A forward move (AdvanceNext) adds one row, so the user can keep typing new
        /// entries without adding rows by hand. A backward move changes nothing.
        /// </summary>
        private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet;
                // The sheet is taken from the form field rather than from the sender, so the row
                // is always added to sprTenantDetails_Sheet1.
                FarPoint.Win.Spread.SheetView argvSheetView = sprTenantDetails_Sheet1;

                sheet = argvSheetView;

                sheet.RowCount += 1;
            }
        }

        /// <summary>
        /// Each MouseDown handler from here on records its grid as the one that mnuPrint_Click will
        /// print.
        /// </summary>
        private void sprAdvanceTax_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprAmtAccumulatedDetail_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAmtAccumulatedDetail;
        }

        private void sprITRDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        private void sprAuditDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditDetails;
        }

        /// <summary>
        /// Stores sprProjectOrInstDtls, not a control named sprAuditSec, as the active grid. What
        /// then gets printed depends on that grid's Name matching a case in mnuPrint_Click.
        /// </summary>
        private void sprAuditSec_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprProjectOrInstDtls;
        }

        private void sprRegApprUnderITADtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRegApprUnderITADtls;
        }

        private void sprRegApprUnderOthITADtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRegApprUnderOthITADtls;
        }

        private void sprHouseProperty_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHouseProperty;
        }

        private void sprITR2CoOwnerProp_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2CoOwnerProp;
        }

        private void sprITR2SchdFSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }
        private void sprITR2SchdTR_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }

        private void sprITR2SchFAB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }
        private void sprITR2SchFAC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        private void sprITR2SchFAD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }

        private void sprITR2SchFAE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }

        private void sprITR2SchFAG_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }

        private void sprOtherDetailB1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherDetailB1;
        }

        /// <summary>
        /// Works the same way as the tenant-details Advance handler: moving forward off the edge of
        /// sprSchBA_Sheet1 appends one row.
        /// </summary>
        private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheet;
                FarPoint.Win.Spread.SheetView argvSheetView = sprSchBA_Sheet1;

                sheet = argvSheetView;

                sheet.RowCount += 1;
            }
        }

        private void sprSchBA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void sprSchITR2FAA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        private void sprSchKPartB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchKPartB;
        }

        private void sprSchKPartC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchKPartC;
        }

        private void sprSchKPartD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchKPartD;
        }

        private void sprSchKPartE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchKPartE;
        }

        private void sprSchLAuthorName_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchLAuthorName;
        }

        private void sprSchLContribution_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchLContribution;
        }

        private void sprSchLNamePY_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchLNamePY;
        }

        private void sprSchLRelativesName_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchLRelativesName;
        }

        private void sprTCS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprTDS16_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16;
        }

        private void sprTDS16A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTDS26QB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        private void sprTenantDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTenantDetails;
        }

        /// <summary>
        /// Fires on each cell edit in the house-property grid. Column 0 is left out of
        /// HPCalculation, which is given the edited column index as a short. The row-4 check below
        /// runs for every column, including column 0.
        /// </summary>
        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if(e.Column > 0)
            {
                HPCalculation(Conversions.ToShort(e.Column));
            }
            // Compares row 4 of the edited column with the string "False", case-sensitively (the
            // last argument false selects binary comparison). When they match, row 5 of the same
            // column is forced to 1.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
            {
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
            }
        }
        
        /// <summary>
        /// Sets the tooltip on each hover, so the text always shows the F5 shortcut for this
        /// picture control.
        /// </summary>
        private void PicNonEReturnAckno_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
        }

        /// <summary>
        /// Column 1 of the clicked validation row holds the Name of the control to focus. Column 0
        /// holds the tab to open. A row whose column-1 Tag is the empty string is ignored.
        /// </summary>
        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                // SelectTab is called through reflection with the column-0 Tag as its argument.
                // The binder picks the overload from the Tag's runtime type, so an int selects by
                // index, a string by tab name, and a TabPage selects that page.
                ITRTab.GetType().InvokeMember("SelectTab",
                BindingFlags.InvokeMethod | BindingFlags.Public | BindingFlags.Instance, null,
                ITRTab, new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag });
                new Control();
                // The tab is switched first so the control's page is showing before focus is
                // requested. Controls.Find with true searches every nested container, and the
                // first match by Name gets focus.
                this.Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true).FirstOrDefault().Focus();
            }
        }

        /// <summary>
        /// txtTDSPaid is the sum of the section-16A TDS box and the seller TDS box. Conversion.Val
        /// drops any trailing text, so "1500" and "250abc" give 1500 + 250 = 1750.
        /// </summary>
        private void txtTDS16A_TextChanged(object sender, System.EventArgs e)
        {
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
        }

        /// <summary>
        /// Repeats the same sum so that editing either box keeps txtTDSPaid current.
        /// </summary>
        private void txtSellerTDS_TextChanged(object sender, System.EventArgs e)
        {
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
        }

        private void txtTotalTCS_TextChanged(object sender, System.EventArgs e)
        {
            // Copies the TCS total through Conversion.Val, so a blank or non-numeric box shows "0"
            // and "1200.50" shows "1200.5".
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        /// <summary>
        /// Splits the difference between aggregate liability and total taxes paid into either tax
        /// payable or refund, and sets the other box to "0". For example, liability 12000 with 9500
        /// paid gives payable 2500 and refund 0. With 14000 paid it gives refund 2000 and payable
        /// 0. Equal amounts take the else branch and give 0 for both. This handler runs only when
        /// taxes paid changes, not when liability changes.
        /// </summary>
        private void txtTotalTaxesPaid_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text))
            {
                // Writing txtTaxPayable here raises txtTaxPayable_TextChanged, which rewrites the
                // amount in rounded form.
                txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text));
                txtRefund.Text = "0";
            }
            else
            {
                // When paid equals or exceeds liability, the surplus becomes the refund. The
                // payable box is then set to "0", which also passes through the rounding handler.
                txtRefund.Text = Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text));
                txtTaxPayable.Text = "0";
            }
        }

        private void txtTaxPayable_TextChanged(object sender, System.EventArgs e)
        {
            // Passes the parsed amount through TPITRMod1.RoundNumberToNearest10 and then
            // Math.Round, and writes the result back into the same box. Any value typed or
            // computed into txtTaxPayable is replaced by this rounded form.
            txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
        }
    }
}
