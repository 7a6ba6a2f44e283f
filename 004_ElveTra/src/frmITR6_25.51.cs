/*
 * Prints whichever spreadsheet grid the user last picked, fills in auditor details from the master
 * table, jumps from a validation list to the control it points at, and keeps several tax totals in
 * step with each other. Printing relies on the shared field TPITRMod1.activeSpread, which grid
 * MouseDown handlers such as sprBusiness_MouseDown set and mnuPrint_Click reads, so a grid must be
 * clicked before the print menu is used. The tax handlers recompute payable, refund and 115JD
 * figures each time one of their input boxes changes, and writing txtTaxPayable or txtRefund then
 * triggers that box's own rounding handler. DPMCalculation fills two result rows of the DPM grid
 * from fixed rates that depend on the column.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using ElveTra.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using System.Data.SqlClient;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using System.Net.Mail;
using System.Net.Mime;
using ElveTra;
using System.Data.OleDb;

namespace ElveTra
{
    public partial class frmITR6_25
    {
        /// <summary>
        /// Sends the grid in TPITRMod1.activeSpread to TPITRMod1.PrintSpreadSheet with a header and
        /// an optional footer. The grid's Name picks the case, and each case prints only when its
        /// grid has non-empty rows or its total text box is above zero. Otherwise nothing happens
        /// and no message is shown, and names without a case are ignored the same way.
        /// </summary>
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            // Stays empty for cases that print without a footer; the cases with a total box
            // replace it with a "Total:" footer built from that box's text.
            string strFormula = "";
            // Null means no grid has registered itself as active yet, so there is nothing to
            // print.
            if (TPITRMod1.activeSpread is null)
            {
                System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            // The "/n" sequences and the Tag of the form's active control go into the header
            // exactly as written here and are handed on to PrintSpreadSheet. An example is
            // assessee "A Ltd" with TPITRMod1.strAY holding "2024-25".
            string strHeader = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-6 /n /n" + ActiveControl.Tag + "/n";
            // The null-coalesce turns a grid with no Name into "", which matches no case, so
            // nothing prints.
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprAuditSec":
                    {
                        // Grids like this one are printed only when NonEmptyRowCount is above
                        // zero, so an empty grid is skipped without any prompt.
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprHoldingStatus":
                    {
                        if (sprHoldingStatus_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprBusiness":
                    {
                        if (sprBusiness_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprKeyPersons":
                    {
                        if (sprKeyPersons_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprShareHolder":
                    {
                        if (sprShareHolder_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprHouseProperty":
                    {
                        // This case and the ones after it with a total box test the box rather
                        // than the grid. Conversion.Val reads the leading number of the text, so
                        // "" or text without a leading number counts as 0 and printing is skipped.
                        // With "12500" the footer reads "Total: 12500".
                        if (Conversion.Val(txtHousePropIncome.Text) > 0.0d)
                        {
                            // This footer keeps a space after "Total:", and the later footers do
                            // not.
                            strFormula = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprSTCG3":
                    {
                        if (sprSTCG3_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprSTCG4":
                    {
                        if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprCGDeduct":
                    {
                        if (Conversion.Val(txtTotalDeductClaim.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprOSOther":
                    {
                        if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprOS2":
                    {
                        if (Conversion.Val(txtDTAA.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprSchUD":
                    {
                        // Gated on txtUD3 but passes no footer, so strFormula is still the empty
                        // string here.
                        if (Conversion.Val(txtUD3.Text) > 0.0d)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprDeduction":
                    {
                        if (Conversion.Val(txtTotalDeduction.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(txtSITAXTotal.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if (Conversion.Val(txtTDS16A.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (Conversion.Val(txtSellerTDS.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if (Conversion.Val(txtTotalTCS.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprSch10AA":
                    {
                        if (Conversion.Val(txtTotalSch10AA.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtTotalSch10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2SchdTR":
                    {
                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0d)
                        {
                            strFormula = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        // From here the foreign schedule, co-owner, tenant and VDA grids go back
                        // to the non-empty row test and print without a footer.
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                // sprBP1 has a case but no print call, so choosing Print on that grid does
                // nothing.
                case "sprBP1":
                    {
                        break;
                    }

                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }

                case "sprVDA":
                    {
                        if (sprVDA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFormula);
                        }

                        break;
                    }
            }
        }

        /// <summary>
        /// Looks up the chosen auditor name in the master table (Description 'Auditor', name in
        /// Col17) and copies membership number, PAN, firm name and registration number into the
        /// audit fields from the first matching row. If no row matches, every field keeps its old
        /// value.
        /// </summary>
        private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Replaced at once by the table that Connect.GetTable returns.
            var dsMaster = new DataTable();
            // Doubling single quotes keeps a name such as "O'Neil" inside the SQL string literal
            // as "O''Neil".
            TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + (txtAuditorName.Text ?? "").Replace("'", "''") + "'";
            dsMaster = Connect.GetTable(TPITRMod1.strsql);
            if (dsMaster.Rows.Count > 0)
            {
                // Only row 0 is read, so if several auditors share a name, the first row returned
                // wins.
                txtAuditorMembershipNo.Text = dsMaster.Rows[0]["Col11"].ToString();
                mskAuditorPAN.Text = dsMaster.Rows[0]["Col4"].ToString();
                txtAuditorNameProprietorshipFirm.Text = dsMaster.Rows[0]["Col5"].ToString();
                txtAuditFirmRegNo.Text = dsMaster.Rows[0]["Col12"].ToString();
                // The two date fields are cleared only when a match is found, so the user has to
                // enter them again for the newly chosen auditor.
                mskFurnishingDate.Text = "";
                mskDateofAuditReport1.Text = "";
            }
        }

        /// <summary>
        /// Each validation row carries a tab argument in the Tag of column 0 and a control name in
        /// the Tag of column 1. Clicking a row whose column 1 Tag is not empty selects that tab and
        /// focuses that control.
        /// </summary>
        private void sprValidation_CellClick(object sender, CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                object argIndex3 = sprValidation_Sheet1.Cells[e.Row, 0].Tag;
                // SelectTab is called late-bound, so whatever object sits in the Tag is matched to
                // a SelectTab overload at run time.
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", new object[] { argIndex3 }, null, null, null, true);
                object argIndex4 = sprValidation_Sheet1.Cells[e.Row, 1].Tag;
                // Passing true searches nested containers as well, so controls inside tab pages
                // are found; only the first match gets focus, and if nothing matches, only the tab
                // change takes effect.
                var oCntrl = Controls.Find(Conversions.ToString(argIndex4), true);
                if (oCntrl.Length > 0)
                {
                    oCntrl[0].Focus();
                }
            }
        }

        /// <summary>
        /// After a combo choice in column 7, copies the trimmed text after the first dash into
        /// column 8. For example "01001 - Trading" gives "Trading", and "A - B - C" gives only "B".
        /// Text without a dash leaves column 8 unchanged. Either way, editing then moves on to
        /// column 9.
        /// </summary>
        private void sprBusiness_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (sprBusiness_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
            {
                sprBusiness_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(sprBusiness_Sheet1.Cells[e.Row, 7].Text, "-")[1]);
            }

            sprBusiness_Sheet1.SetActiveCell(e.Row, 9);
        }

        private void sprBusiness_MouseDown(object sender, MouseEventArgs e)
        {
            // Registers this grid as the one mnuPrint_Click will print.
            TPITRMod1.activeSpread = sprBusiness;
        }

        /// <summary>
        /// This handler and the next one compute the same difference, so editing either box updates
        /// txtTaxPayable115JD. For example, 5000 gross less 1200 paid gives 3800. The result is not
        /// clamped, so paying more than the gross gives a negative figure.
        /// </summary>
        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
        }

        private void txtTaxPaid115JD_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
        }

        /// <summary>
        /// This handler and txtTotalTaxesPaid_TextChanged split the gap between liability and taxes
        /// paid into either a payable or a refund, so at most one of them is non-zero.
        /// </summary>
        private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
        {
            // Liability above taxes paid gives the payable difference, and otherwise 0. For
            // example, 10000 liability against 12500 paid gives 0.
            txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
            // Taxes paid above liability gives the refund difference, so the same example gives
            // 2500. When the two are equal, both boxes become 0.
            txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
        }

        private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
        {
            // Repeats the two formulas above so that a change to either input refreshes both
            // outputs.
            txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
            txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
        }

        /// <summary>
        /// Rewrites its own box with the value passed through TPITRMod1.RoundNumberToNearest10 and
        /// then Math.Round, so each payable figure written by the handlers above is rounded in
        /// place.
        /// </summary>
        private void txtTaxPayable_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
        }

        private void txtRefund_TextChanged(object sender, EventArgs e)
        {
            // Same rounding for the refund box, which the liability and taxes-paid handlers write
            // into.
            txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }

        /// <summary>
        /// For columns 1 to 4, sets row 7 to row 3 times the column rate (0.15, 0.3, 0.4, 0.45) and
        /// row 8 to row 6 times half that rate. Any other column number leaves the grid unchanged.
        /// For example, with 2000 in rows 3 and 6 of column 3, row 7 becomes 800 and row 8 becomes
        /// 400.
        /// </summary>
        private void DPMCalculation(int intCol)
        {
            if (intCol == 1)
            {
                // Math.Round is reached by late binding because MultiplyObject returns an object,
                // so the overload is picked at run time from the product's actual type.
                sprDPM_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.15) }, null, null, null));
                sprDPM_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.075) }, null, null, null));
            }

            if (intCol == 2)
            {
                // Column 2 doubles column 1's rates, so 1000 in row 3 gives 300 in row 7, and 1000
                // in row 6 gives 150 in row 8.
                sprDPM_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.3) }, null, null, null));
                sprDPM_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.15) }, null, null, null));
            }

            if (intCol == 3)
            {
                sprDPM_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.4) }, null, null, null));
                sprDPM_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.2) }, null, null, null));
            }

            if (intCol == 4)
            {
                // Column 4 uses the highest rates; 1000 in rows 3 and 6 gives 450 and 225.
                sprDPM_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.45) }, null, null, null));
                sprDPM_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.225) }, null, null, null));
            }
        }
    }
}
