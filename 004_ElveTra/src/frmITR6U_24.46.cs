/*
 * Handlers in this part of the ITR-6 return form print the selected grid, fill auditor details
 * from the master table, jump to fields listed in the validation grid, and keep tax totals in step
 * as text boxes change. Printing depends on TPITRMod1.activeSpread, which grid MouseDown handlers
 * such as sprBusiness_MouseDown set before the menu item is used. The payable and refund boxes are
 * written by the liability and taxes-paid handlers, and their own TextChanged handlers then
 * re-round the written value. DPMCalculation derives two rows of the sprDPM sheet from two other
 * rows, using a fixed rate for each column.
 */
using System;
using System.Reflection;
using System.Data;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using mshtml;
using Newtonsoft.Json;

namespace ElveTra
	{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{

                /// <summary>
                /// Prints whichever grid was last set as TPITRMod1.activeSpread, but only when that
                /// grid has something to show. Some grids are judged by their own non-empty row
                /// count and print with no footer. Others are judged by a related total text box
                /// and get a "Total:" footer. A grid name that no case matches prints nothing and
                /// shows no message.
                /// </summary>
                private void mnuPrint_Click(System.Object eventSender, System.EventArgs eventArgs)
                        {
                                // Stays null for every case that does not build a total line, so
                                // PrintSpreadSheet then receives no footer text.
                                string strmsg = null;
                                // activeSpread is only set by the grids' MouseDown handlers, so
                                // the user must click a sheet before choosing print.
                                if (TPITRMod1.activeSpread == null)
                                        {
                                                MessageBox.Show("Click on sheet after that Click here.");
                                                return;
                                        }
                                // The header is built before the switch, even when nothing ends up
                                // printing. It holds the assessee name, the assessment year from
                                // TPITRMod1.strAY, and the Tag of the currently focused control.
                                // The "/n" sequences are print formatting codes passed through to
                                // PrintSpreadSheet unchanged.
                                string strHeader = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-6 /n /n" + this.ActiveControl.Tag + "/n";
                                // The switch matches on the control's Name string, so renaming a
                                // grid in the designer silently stops it from printing.
                                string withEventExpr =TPITRMod1.activeSpread.Name;
                                switch (withEventExpr)
                                        {
                                                // For grids in this group, "has data" means the
                                                // sheet's NonEmptyRowCount is above zero. An empty
                                                // grid is skipped without any prompt.
                                                case "sprAuditSec":
                                                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprHoldingStatus":
                                                        if (sprHoldingStatus_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprBusiness":
                                                        if (sprBusiness_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprKeyPersons":
                                                        if (sprKeyPersons_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprShareHolder":
                                                        if (sprShareHolder_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprBusinessActivity":
                                                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprGoodsTraded":
                                                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprFinishedProduct":
                                                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprRawmaterial":
                                                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                // From here, some grids are gated on a total text
                                                // box instead of a row count. Conversion.Val reads
                                                // only the leading numeric part of the text, so an
                                                // empty box or "abc" gives 0 and nothing prints.
                                                case "sprHouseProperty":
                                                        if (Conversion.Val(txtHousePropIncome.Text) > 0)
                                                                {
                                                                        // The footer joins fixed formatting codes with the
                                                                        // total text exactly as typed in the box, not the
                                                                        // parsed number.
                                                                        strmsg = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprSTCG3":
                                                        if (sprSTCG3_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprSTCG4":
                                                        if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprCGDeduct":
                                                        if (Conversion.Val(txtTotalDeductClaim.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprOSOther":
                                                        if (Conversion.Val(txtOtherGrossIncome.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprOS2":
                                                        if (Conversion.Val(txtDTAA.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                // This case checks a total box but builds no footer,
                                                // so strmsg is still null when the grid prints.
                                                case "sprSchUD":
                                                        if (Conversion.Val(txtUD3.Text) > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprDeduction":
                                                        if (Conversion.Val(txtTotalDeduction.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprIncChargebleIT3":
                                                        if (Conversion.Val(txtSITAXTotal.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprAdvanceTax":
                                                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprTDS16A":
                                                        if (Conversion.Val(txtTDS16A.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprTDS26QB":
                                                        if (Conversion.Val(txtSellerTDS.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprTCS":
                                                        if (Conversion.Val(txtTotalTCS.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprSch10AA":
                                                        if (Conversion.Val(txtTotalSch10AA.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtTotalSch10AA.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2SchdTR":
                                                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0)
                                                                {
                                                                        strmsg = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                // The remaining schedule grids go back to the
                                                // row-count test and print with a null footer.
                                                case "sprSchBA":
                                                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2SchdFSI":
                                                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2SchFAC":
                                                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2SchFAD":
                                                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2SchFAE":
                                                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2SchFAF":
                                                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2SchFAG":
                                                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprSchITR2FAA":
                                                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2SchFAB":
                                                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprITR2CoOwnerProp":
                                                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprBP1":
                                                        break;
                                                case "sprTenantDetails":
                                                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                                case "sprVDA":
                                                        if (sprVDA_Sheet1.NonEmptyRowCount > 0)
                                                                {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strmsg);
                                                                }
                                                        break;
                                        }
                        }
                /// <summary>
                /// When an auditor name is chosen, the auditor's saved details are looked up in the
                /// master table and copied into the audit fields.
                /// </summary>
                private void txtAuditorName_SelectedIndexChanged(System.Object eventSender, System.EventArgs eventArgs)
                        {
                                DataTable rsAuditor = new DataTable();
                                // Backslashes and single quotes in the chosen name are doubled so
                                // the name stays inside the quoted SQL literal. For example, a
                                // name containing O'Neil is sent as O''Neil. The query text is
                                // kept in the shared TPITRMod1.strsql field.
                                TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("\\", "\\\\").Replace("'", "''") + "'";
                                rsAuditor = Connect.GetTable(TPITRMod1.strsql);
                                // Only the first matching row is used. If nothing matches, every
                                // audit field keeps its current value, including the two dates
                                // below.
                                if (rsAuditor.Rows.Count > 0)
                                        {
                                                txtAuditorMembershipNo.Text = rsAuditor.Rows[0]["Col11"].ToString();
                                                mskAuditorPAN.Text = rsAuditor.Rows[0]["Col4"].ToString();
                                                txtAuditorNameProprietorshipFirm.Text = rsAuditor.Rows[0]["Col5"].ToString();
                                                txtAuditFirmRegNo.Text = rsAuditor.Rows[0]["Col12"].ToString();
                                                // The two date fields are cleared whenever a match
                                                // is found, so dates entered for a previous auditor
                                                // are not carried over.
                                                mskFurnishingDate.Text = "";
                                                mskDateofAuditReport1.Text = "";
                                        }
                        }
                /// <summary>
                /// Clicking a row of the validation grid moves the user to the field that row
                /// refers to. Column 0's Tag names the tab to open, and column 1's Tag names the
                /// control to focus.
                /// </summary>
                private void sprValidation_CellClick(System.Object eventSender, FarPoint.Win.Spread.CellClickEventArgs eventArgs)
                        {
                                // Convert.ToString of a null Tag returns an empty string, so rows
                                // with no target control do nothing.
                                if (Convert.ToString(sprValidation_Sheet1.Cells[eventArgs.Row, 1].Tag) != "")
                                        {
                                                Control ControlToHandle = new Control();
                                                FarPoint.Win.Spread.Cell withEventExpr = sprValidation_Sheet1.Cells[eventArgs.Row, 0];
                                                // SelectTab is called through reflection with the
                                                // Tag object as its argument. The runtime type of
                                                // that Tag decides which SelectTab overload is
                                                // bound: a string picks the tab by name, an int
                                                // picks it by index.
                                                TabControl1.GetType().InvokeMember("SelectTab", BindingFlags.InvokeMethod, null, TabControl1, new object[] { withEventExpr.Tag });
                                                ControlToHandle.Name = Convert.ToString(sprValidation_Sheet1.Cells[eventArgs.Row, 1].Tag);
                                                if (ControlToHandle.Name != "")
                                                {
                                                        // Passing true searches nested containers too, so
                                                        // controls inside tab pages and group boxes are
                                                        // found. The first match is used.
                                                        Control[] foundControls = this.Controls.Find(ControlToHandle.Name, true);
                                                        if (foundControls.Length > 0)
                                                        {
                                                                ControlToHandle = foundControls[0];
                                                        }
                                                }
                                                // If no control had that name, ControlToHandle is
                                                // still the new Control created above, which is not
                                                // on the form.
                                                ControlToHandle.Focus();
                                        }
                        }
                /// <summary>
                /// When a combo in column 7 of the business grid closes, the text after the first
                /// "-" is copied into column 8. For example, "0101 - Trading" splits into "0101 "
                /// and " Trading", and column 8 gets "Trading".
                /// </summary>
                private void sprBusiness_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
                        {
                                // Without a "-" the Split would return a single element, so this
                                // check keeps the [1] index in range. Column 8 is then left as it
                                // was.
                                if (sprBusiness_Sheet1.Cells[eventArgs.Row, 7].Text.Contains("-") == true)
                                        {
                                                sprBusiness_Sheet1.Cells[eventArgs.Row, 8].Text = Strings.Trim(Strings.Split(sprBusiness_Sheet1.Cells[eventArgs.Row, 7].Text, "-")[1]);
                                        }
                                // Focus moves to column 9 whether or not column 8 was filled.
                                sprBusiness_Sheet1.SetActiveCell(eventArgs.Row, 9);
                        }
                /// <summary>
                /// Records this grid as the target for mnuPrint_Click. The other grids rely on
                /// similar MouseDown handlers.
                /// </summary>
                private void sprBusiness_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
                        {
                                TPITRMod1.activeSpread = sprBusiness;
                        }
                /// <summary>
                /// Tax payable under 115JD is gross tax minus tax paid, and both handlers recompute
                /// it so either box can change first. For example, 1000 and 300 give "700". There
                /// is no floor at zero, so a paid amount above gross shows a negative value.
                /// </summary>
                private void txtGrossTaxPayable_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
                        {
                                // Adding "" turns the double result into its default string form.
                                // A whole number therefore has no decimals.
                                txtTaxPayable115JD.Text = Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text) + "";
                        }
                private void txtTaxPaid115JD_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
                        {
                                txtTaxPayable115JD.Text = Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text) + "";
                        }
                /// <summary>
                /// Splits the difference between aggregate liability and total taxes paid into
                /// either payable or refund, and the other box is set to 0. For example, liability
                /// 50000 and paid 42000 give payable 8000 and refund 0. Equal amounts give 0 in
                /// both boxes.
                /// </summary>
                private void txtAggregateLiability_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
                        {
                                // Writing to txtTaxPayable here fires txtTaxPayable_TextChanged,
                                // which replaces the difference with its rounded form.
                                txtTaxPayable.Text = Convert.ToString((Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text)) ? Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text) : 0);
                                txtRefund.Text = Convert.ToString((Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text)) ? Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text) : 0);

                        }
                /// <summary>
                /// Repeats the liability handler's calculation so payable and refund update
                /// whichever of the two inputs is edited.
                /// </summary>
                private void txtTotalTaxesPaid_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
                        {
                                txtTaxPayable.Text = Convert.ToString((Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text)) ? Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text) : 0);
                                txtRefund.Text = Convert.ToString((Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text)) ? Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text) : 0);

                        }
                /// <summary>
                /// Rewrites its own text with the value from TPITRMod1.RoundNumberToNearest10,
                /// passed through Math.Round. Setting Text from inside its own TextChanged handler
                /// runs this handler again whenever the new text differs from the old.
                /// </summary>
                private void txtTaxPayable_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
                        {
                                txtTaxPayable.Text = Convert.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
                        }
                /// <summary>
                /// Applies the same re-rounding to the refund box that txtTaxPayable_TextChanged
                /// applies to the payable box, with the same re-entry on any change of text.
                /// </summary>
                private void txtRefund_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
                        {
                                txtRefund.Text = Convert.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
                        }
                        /// <summary>
                        /// Fills rows 7 and 8 of the given sprDPM column from rows 3 and 6 of that
                        /// column. The row 8 rate is always half of the row 7 rate in the same
                        /// column. Any intCol outside 1 to 4 leaves the sheet unchanged.
                        /// </summary>
                        private void DPMCalculation(int intCol)
                        {
                                if (intCol == 1)
                                {
                                        sprDPM_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDouble(sprDPM_Sheet1.Cells[3, intCol].Value) * 0.15);
                                        sprDPM_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDouble(sprDPM_Sheet1.Cells[6, intCol].Value) * .075);
                                }

                                if (intCol == 2)
                                {
                                        // Column 2 uses 30% and 15%. For example, row 3 = 10000
                                        // gives row 7 = 3000, and row 6 = 10000 gives row 8 =
                                        // 1500.
                                        sprDPM_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDouble(sprDPM_Sheet1.Cells[3, intCol].Value) * 0.30);
                                        sprDPM_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDouble(sprDPM_Sheet1.Cells[6, intCol].Value) * .15);
                                }

                                if (intCol == 3)
                                {
                                        // Column 3 uses 40% and 20%. For example, row 3 = 2500
                                        // gives row 7 = 1000, and row 6 = 2500 gives row 8 = 500.
                                        sprDPM_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDouble(sprDPM_Sheet1.Cells[3, intCol].Value) * 0.4);
                                        sprDPM_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDouble(sprDPM_Sheet1.Cells[6, intCol].Value) * .2);
                                }

                                if (intCol == 4)
                                {
                                        // Column 4 uses 45% and 22.5%. For example, row 6 = 1000
                                        // gives 225 in row 8.
                                        sprDPM_Sheet1.Cells[7, intCol].Value = Math.Round(Convert.ToDouble(sprDPM_Sheet1.Cells[3, intCol].Value) * 0.45);
                                        sprDPM_Sheet1.Cells[8, intCol].Value = Math.Round(Convert.ToDouble(sprDPM_Sheet1.Cells[6, intCol].Value) * .225);
                                }
                        }
	}
}
