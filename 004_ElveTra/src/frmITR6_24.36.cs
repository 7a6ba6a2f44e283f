/*
 * Prints whichever spreadsheet grid the user last clicked, with a header and an optional total
 * footer. It also fills auditor details from the master table, jumps from a validation message to
 * the control it names, and keeps the tax payable and refund boxes derived from liability and
 * taxes paid. The grids and the print menu share state through TPITRMod1.activeSpread: a grid's
 * MouseDown handler (sprBusiness_MouseDown here) must set it before mnuPrint_Click can print
 * anything. The tax boxes form a chain of TextChanged handlers: a change to liability or taxes
 * paid rewrites payable and refund, whose own handlers then round them. DPMCalculation fills two
 * result rows of the sprDPM sheet from two input rows, using fixed per-column rates.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Chooses what to print by the name of the shared active spread. Each case prints only
        /// when its content check passes: either the sheet has non-empty rows, or a linked total
        /// text box holds a value above zero. Otherwise it returns silently, with no message. Names
        /// that match no case, and the sprBP1 case, print nothing at all.
        /// </summary>
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            // activeSpread stays null until a grid's MouseDown handler assigns it, so a print
            // request before any grid has been clicked only shows this prompt.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            // Builds the header from the assessee name, TPITRMod1.strAY, the fixed return label
            // and the Tag of whichever control has focus. The Tag is appended through late-bound
            // AddObject because Tag is typed object. The "/n" sequences are Spread print-header
            // line breaks, so each part lands on its own line.
            string strHeader = string.Concat(Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-6 /n /n", ActiveControl.Tag), "/n")));
            // Left null for cases that check row counts only, so those printouts get no total
            // footer; only cases tied to a total text box replace it.
            string Total = null;
            // The null-coalesce turns a missing Name into "", which matches no case, so nothing
            // prints instead of the switch throwing.
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                // Grid-content cases like this one use NonEmptyRowCount, so a sheet with no filled
                // rows gives no printout at all, not a blank page.
                case "sprAuditSec":
                    {
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprHoldingStatus":
                    {
                        if (sprHoldingStatus_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprBusiness":
                    {
                        if (sprBusiness_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprKeyPersons":
                    {
                        if (sprKeyPersons_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprShareHolder":
                    {
                        if (sprShareHolder_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                // House property is gated on the income text box, not on the rows. Conversion.Val
                // reads leading digits only, so empty text, text starting with a letter, or a
                // negative figure all skip printing. For "12500" the footer becomes the size-9,
                // bold, right-aligned text "Total: 12500", built from the Spread header codes /fz,
                // /fb1 and /r.
                case "sprHouseProperty":
                    {
                        if (Conversion.Val(txtHousePropIncome.Text) > 0.0)
                        {
                            // This footer keeps a space after "Total:", which the other total
                            // footers below leave out.
                            Total = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprSTCG3":
                    {
                        if (sprSTCG3_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprSTCG4":
                    {
                        if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                // Same pattern as house property: the deduction total gates printing and is also
                // printed as a bold, right-aligned footer.
                case "sprCGDeduct":
                    {
                        if (Conversion.Val(txtTotalDeductClaim.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprOSOther":
                    {
                        if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprOS2":
                    {
                        if (Conversion.Val(txtDTAA.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                // Printing here is gated on txtUD3, but Total is still null, so the value that is
                // checked is not shown in any footer.
                case "sprSchUD":
                    {
                        if (Conversion.Val(txtUD3.Text) > 0.0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                // From here through sprITR2SchdTR, every case pairs its own total box with both
                // the gate and the footer text, so a total of 0 suppresses the whole printout.
                case "sprDeduction":
                    {
                        if (Conversion.Val(txtTotalDeduction.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(txtSITAXTotal.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if (Conversion.Val(txtTDS16A.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (Conversion.Val(txtSellerTDS.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if (Conversion.Val(txtTotalTCS.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprSch10AA":
                    {
                        if (Conversion.Val(txtTotalSch10AA.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtTotalSch10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2SchdTR":
                    {
                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0)
                        {
                            Total = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                // The remaining cases go back to row-count gating with no footer, just like the
                // first group.
                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                // sprBP1 is matched but does nothing, so clicking that grid and choosing print
                // gives neither a printout nor the "click on sheet" prompt.
                case "sprBP1":
                    {
                        break;
                    }

                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }

                // Last case: as with the other grids, a VDA sheet with no rows produces nothing.
                case "sprVDA":
                    {
                        if (sprVDA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, Total);
                        }

                        break;
                    }
            }
        }

        /// <summary>
        /// Looks up the auditor whose Col17 equals the chosen name among master rows tagged
        /// 'Auditor'. The name is escaped with MySqlHelper.EscapeString before it is put into the
        /// SQL text, and the query string is left in the shared TPITRMod1.strsql. Only the first
        /// matching row is used. With no match, every auditor field keeps its earlier value.
        /// </summary>
        private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
        {
            var dt = new DataTable();
            TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + MySqlHelper.EscapeString(txtAuditorName.Text ?? "") + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                // Maps master columns to form fields: Col11 to membership number, Col4 to PAN,
                // Col5 to firm name, Col12 to registration number.
                txtAuditorMembershipNo.Text = dt.Rows[0]["Col11"].ToString();
                mskAuditorPAN.Text = dt.Rows[0]["Col4"].ToString();
                txtAuditorNameProprietorshipFirm.Text = dt.Rows[0]["Col5"].ToString();
                txtAuditFirmRegNo.Text = dt.Rows[0]["Col12"].ToString();
                // Both dates are cleared because the master row holds none, so dates typed for a
                // previously chosen auditor do not carry over.
                mskFurnishingDate.Text = "";
                mskDateofAuditReport1.Text = "";
            }
        }

        /// <summary>
        /// Each validation row stores its targets in cell Tags: column 0 holds the tab to open and
        /// column 1 holds the name of the control to focus. Rows whose column-1 Tag is empty are
        /// ignored.
        /// </summary>
        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                // SelectTab is called late-bound, so the overload is chosen at run time from the
                // Tag's actual type. The tab must be selected first, so that the control found
                // next sits on the visible page when it takes focus.
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", new[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);
                // The Find call searches child controls recursively by name. Only the first match
                // is focused, and no match means only the tab switch happens.
                Control[] foundControls = Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true);
                if (foundControls.Length > 0)
                {
                    foundControls[0].Focus();
                }
            }
        }

        /// <summary>
        /// When the combo in column 7 closes on a "code - text" entry, column 8 takes the trimmed
        /// piece after the first dash. For "X01 - Sample - B" the split gives ["X01 ", " Sample ",
        /// " B"], so column 8 becomes "Sample". Text without a dash leaves column 8 as it was.
        /// Either way, focus moves on to column 9.
        /// </summary>
        private void sprBusiness_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprBusiness_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
            {
                sprBusiness_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(sprBusiness_Sheet1.Cells[e.Row, 7].Text, "-", -1, CompareMethod.Binary)[1]);
            }

            sprBusiness_Sheet1.SetActiveCell(e.Row, 9);
        }

        /// <summary>
        /// Records this grid as the target for mnuPrint_Click. Each printable grid needs an
        /// equivalent handler, or clicking it leaves an older spread, or null, as the target.
        /// </summary>
        private void sprBusiness_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusiness;
        }

        /// <summary>
        /// Payable under 115JD is gross minus paid, recomputed whenever either input changes, so
        /// both handlers hold the same formula. Non-numeric text counts as 0, and the result can go
        /// negative: gross 5000 and paid 7000 show -2000.
        /// </summary>
        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
        }

        /// <summary>
        /// Mirror of the gross handler, so the difference stays current whichever of the two boxes
        /// is edited.
        /// </summary>
        private void txtTaxPaid115JD_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
        }

        /// <summary>
        /// Splits the gap between liability and taxes paid into one positive figure: an excess of
        /// liability goes to payable, an excess of payments goes to refund, and the other box gets
        /// 0. Liability 10000 with paid 7500 gives payable 2500 and refund 0; equal amounts give 0
        /// in both. Writing these boxes fires their rounding handlers below.
        /// </summary>
        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
            txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
        }

        /// <summary>
        /// Same computation as the liability handler, so editing either input keeps payable and
        /// refund consistent.
        /// </summary>
        private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
            txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
        }

        /// <summary>
        /// Rounds payable through TPITRMod1.RoundNumberToNearest10, then to a whole number. Setting
        /// Text inside its own TextChanged runs this handler again with the rounded text, so the
        /// rounding must leave an already-rounded value unchanged for the calls to settle. Text
        /// that does not parse becomes "0".
        /// </summary>
        private void txtTaxPayable_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
        }

        /// <summary>
        /// Same rounding as payable, applied to the refund figure the liability and taxes-paid
        /// handlers write.
        /// </summary>
        private void txtRefund_TextChanged(object sender, EventArgs e)
        {
            txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }

        /// <summary>
        /// Fills row 7 from row 3 and row 8 from row 6 of the given column. In every handled
        /// column, row 8's rate is exactly half of row 7's. Only columns 1 to 4 are handled; any
        /// other intCol leaves the sheet unchanged.
        /// </summary>
        private void DPMCalculation(int intCol)
        {
            if (intCol == 1)
            {
                // Column 1 uses 15% and 7.5%. Row 3 = 12345 gives row 7 = Round(1851.75) = 1852,
                // and row 6 = 20000 gives row 8 = 1500. Multiplication and Math.Round are resolved
                // late-bound because cell values are typed object.
                sprDPM_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.15) }, null, null, null));
                sprDPM_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.075) }, null, null, null));
            }

            if (intCol == 2)
            {
                // Column 2 uses 30% and 15%. Row 3 = 100000 gives row 7 = 30000, and row 6 = 50000
                // gives row 8 = 7500.
                sprDPM_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.3) }, null, null, null));
                sprDPM_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.15) }, null, null, null));
            }

            if (intCol == 3)
            {
                // Column 3 uses 40% and 20%. Row 3 = 100000 gives row 7 = 40000, and row 6 = 50000
                // gives row 8 = 10000.
                sprDPM_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.4) }, null, null, null));
                sprDPM_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.2) }, null, null, null));
            }

            if (intCol == 4)
            {
                // Column 4 uses 45% and 22.5%. Row 3 = 100000 gives row 7 = 45000, and row 6 =
                // 50000 gives row 8 = 11250.
                sprDPM_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.45) }, null, null, null));
                sprDPM_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.225) }, null, null, null));
            }
        }
    }
}
