/*
 * Event handlers for an ITR-7 return form that work through one shared piece of state,
 * TPITRMod1.activeSpread. The MouseDown handlers set activeSpread when a sheet is clicked, and the
 * Insert Row, Delete Row and Preview menu items then act on whichever sheet was clicked last. So
 * the user has to click a sheet before using those menu items. After deleting rows, the delete
 * handler calls the Change handler that matches the sheet's name. Preview builds a print header
 * from the assessee name and assessment year, and prints only when the sheet has rows or its
 * related total is positive. A separate handler fills a tax rate into column 1 of
 * sprIncChargebleIT3 when a section is picked from the column 0 combo.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using System.Data.OleDb;
using System.Data.SqlClient;
using Microsoft.VisualBasic;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Microsoft.VisualBasic.CompilerServices;
using static Microsoft.VisualBasic.Conversion;
namespace ElveTra;

    public partial class frmITR7_25 : Form
    {

        /// <summary>
        /// Runs when a combo in sprIncChargebleIT3 closes. It turns the picked section text into a
        /// percentage and writes that rate as a fraction into column 1 of the same row.
        /// </summary>
        private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Starts at 0 and stays 0 for any text not listed below, so an unknown section still
            // writes "0" into the rate cell.
            short sngRate = 0;
            // Both conditions must hold: the picked text is non-empty and the edit is in column 0.
            // Because `&` is used instead of `&&`, both sides are evaluated every time. Edits in
            // other columns, or an empty pick, leave the row unchanged.
            if ((sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text ?? "") != "" & e.Column == 0)
            {
                // The match is on the exact display text of the combo item, so any change in
                // wording or spacing of a list item makes it fall through and leaves the rate at
                // 0.
                switch(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text ?? "")
                    {
                    // Section 111A text maps to 15 percent.
                    case "111A (STCG On shares where STT paid)":
                        {
                            sngRate = 15;
                            break;
                        }

                    // The 115AD short-term text maps to 30 percent, the same rate as the 115BB
                    // case below.
                    case "115AD (STCG For FIIs On securities where STT Not paid)":
                        {
                            sngRate = 30;
                            break;
                        }

                    // These seven long-term texts share one branch and all map to 10 percent.
                    case "112 proviso (LTCG On listed securities/ units without indexation)":
                    case "112(1)(c)(iii)(LTCG On unlisted securities In Case Of non-residents)":
                    case "115AC (LTCG For non-resident On bonds/GDR)":
                    case "115ACA (LTCG For an employee Of specified company On GDR)":
                    case "115AD (LTCG For FIIs On securities)":
                    case "115E(b) - Income by way Of Long term capital gains":
                    case "115AC(1)(c) -LTCG arising from the transfer Of bonds Or GDR purchased In foreign currency - non-resident":
                        {
                            sngRate = 10;
                            break;
                        }

                    // Only the exact "112 (LTCG On others)" text gets 20 percent; the "112
                    // proviso" and "112(1)(c)(iii)" texts above get 10.
                    case "112 (LTCG On others)":
                        {
                            sngRate = 20;
                            break;
                        }

                    // Winnings under 115BB map to 30 percent.
                    case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        {
                            sngRate = 30;
                            break;
                        }
                } // End Select

                // The whole-number percent is divided by 100.0, which gives a double, so 15
                // becomes 0.15 and 10 becomes 0.1 before it is turned into cell text. The result
                // always goes to column 1 of the row that was edited.
                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(sngRate / 100.0);
            }
        }

        /// <summary>
        /// Records this sheet as the target for the shared Insert, Delete and Preview menu actions.
        /// Clicking any sheet with such a handler replaces the previous target.
        /// </summary>
        private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }

        /// <summary>
        /// Same as above, but makes sprSchduleIE3 the target of the menu actions.
        /// </summary>
        private void sprSchduleIE3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchduleIE3;
        }

        /// <summary>
        /// Same as above, but makes sprSchduleIE4 the target of the menu actions.
        /// </summary>
        private void sprSchduleIE4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchduleIE4;
        }

        /// <summary>
        /// Shows or hides the tenant group box, switching its state on each click.
        /// </summary>
        private void btnTenantDetails_Click(object sender, EventArgs e)
        {
            // When showing, the box is placed at a fixed location and size and brought to the
            // front so it sits above the controls it overlaps. Hiding only clears Visible, so the
            // next show sets the same location and size again.
            if (!grbTenant.Visible)
            {
                grbTenant.Visible = true;
                grbTenant.Location = new Point(11, 56);
                grbTenant.BringToFront();
                grbTenant.Size = new Size(428, 155);
            }
            else
            {
                grbTenant.Visible = false;
            }
        }

        /// <summary>
        /// Inserts rows into whichever sheet last got a MouseDown, not into a fixed sheet.
        /// </summary>
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            // activeSpread is whatever an earlier MouseDown handler stored. Nothing here checks
            // which sheet that is.
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        /// <summary>
        /// Deletes rows from the last clicked sheet, then calls the matching Change handler.
        /// </summary>
        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // The house property sheet is excluded: rows can't be deleted from it through this
            // menu, and no follow-up handler runs for it.
            if (TPITRMod1.activeSpread.Name != "sprHouseProperty")
            {
                // Rows are deleted first, so each Change handler below sees the sheet with the
                // rows already removed.
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                // The handler is chosen by the control's Name string and called with null sender
                // and null event args. A sheet whose name is not in this chain still loses its
                // rows but gets no follow-up call.
                if (TPITRMod1.activeSpread.Name == "sprITRDetails")
                {
                    sprITRDetails_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprAmtAccumulatedDetail")
                {
                    // Accumulated-amount sheet.
                    sprAmtAccumulatedDetail_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprSchKPartB")
                {
                    // The Schedule K part B, C, D and E sheets each have their own branch; these
                    // names do not share a handler.
                    sprSchKPartB_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprSchKPartC")
                {
                    sprSchKPartC_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprSchKPartD")
                {
                    sprSchKPartD_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprSchKPartE")
                {
                    sprSchKPartE_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprIncChargebleIT3")
                {
                    // The same sheet whose rate cells are filled by the combo handler above.
                    sprIncChargebleIT3_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprAdvanceTax")
                {
                    // Advance tax sheet; its total txtTotalSATax is also what Preview checks
                    // before printing it.
                    sprAdvanceTax_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprTDS16A")
                {
                    // Branches for TDS, TCS and related sheets follow. Each name maps one-to-one
                    // to a handler of the same prefix.
                    sprTDS16A_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprTDS26QB")
                {
                    sprTDS26QB_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprTCS")
                {
                    sprTCS_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprITR2SchdTR")
                {
                    // sprITR2SchdTR; Preview prints this sheet only when txtTotTaxOnFSI is
                    // positive.
                    sprITR2SchdTR_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprOSOther")
                {
                    // Other-sources sheet, paired in Preview with txtOtherGrossIncome.
                    sprOSOther_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprExmpIncomeUS1021")
                {
                    // Exempt income sheets. Each name differs slightly ("Exmp" vs "Exmpt"), and
                    // the match must be exact.
                    sprExmpIncomeUS1021_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprExmptIncomeUS1023C")
                {
                    sprExmptIncomeUS1023C_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprSchjA2")
                {
                    // The comparison is case-sensitive, so "sprSchjA2" and "sprschJB" must keep
                    // exactly this casing to match the control names.
                    sprSchjA2_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprschJB")
                {
                    sprschJB_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprVDA")
                {
                    // The last four names each map to their own Change handler.
                    sprVDA_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprSchIA")
                {
                    sprSchIA_Change(null, null);
                }
                else if (TPITRMod1.activeSpread.Name == "sprSchDA")
                {
                    sprSchDA_Change(null, null);
                }
            }
        }
        /// <summary>
        /// Prints the last clicked sheet with a header naming the assessee, the assessment year and
        /// the return type. Some sheets also get a footer with a total.
        /// </summary>
        private void mnuPreview_Click(object sender, EventArgs e)
        {
            string strHeader;
            // Stays null unless a total-backed case below sets it, so sheets checked by row count
            // print with no footer text.
            string strFooter = default;
            // Guards against using Preview before any sheet has been clicked, which would leave
            // activeSpread unset.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click On sheet after that Click here.");
                return;
            }
            // The "/n" pieces are FarPoint print-header codes for line breaks. ActiveControl.Tag
            // is an object, so it is appended through Operators.AddObject with late-bound
            // concatenation. For example, the name "X" and year "2024-25" produce blank lines
            // around "Assessee Name : X" and "A. Y.  : 2024-25", followed by the Tag text.
            strHeader = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : " + "ITR-7 " + "/n /n", this.ActiveControl.Tag), "/n"));
                // Dispatches on the sheet's Name. A sheet name not listed here produces no print
                // and no message.
                switch(TPITRMod1.activeSpread.Name ?? "")
                {
                    case "sprAuditSec":
                        {
                            if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    // Each of these cases prints only when the sheet's NonEmptyRowCount is above
                    // zero, so an empty sheet is silently skipped.
                    case "sprBusinessActivity":
                        {
                            if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprAuditDetails":
                        {
                            if (sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprOtherDetailB1":
                        {
                            if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    // Schedule K parts B to E below follow the same row-count rule, each checking
                    // its own sheet.
                    case "sprAmtAccumulatedDetail":
                        {
                            if (sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprSchKPartB":
                        {
                            if (sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprSchKPartC":
                        {
                            if (sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprSchKPartD":
                        {
                            if (sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprSchKPartE":
                        {
                            if (sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    // The four Schedule L sheets likewise print only when they hold at least one
                    // non-empty row.
                    case "sprSchLAuthorName":
                        {
                            if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprSchLNamePY":
                        {
                            if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprSchLContribution":
                        {
                            if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprSchLRelativesName":
                        {
                            if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    // From here through sprITR2SchdTR, the print decision depends on a total text
                    // box, not on the row count. Val reads the leading number and stops at the
                    // first character it can't parse, so "1,500" gives 1 and still prints, while
                    // "" or "0" gives 0 and skips.
                    case "sprHouseProperty":
                        {
                            if (Conversion.Val(txtHousePropIncome.Text) > 0d)
                            {
                                // Footer codes set a 9-point bold font and right alignment before
                                // the total. This footer keeps a space after "Total:", which the
                                // other cases leave out.
                                strFooter = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprOSOther":
                        {
                            // Printed only when the other-sources gross income is positive.
                            if (Conversion.Val(txtOtherGrossIncome.Text) > 0d)
                            {
                                strFooter = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprAdvanceTax":
                        {
                            // Advance tax prints only when the self-assessment/advance tax total
                            // is positive.
                            if (Conversion.Val(txtTotalSATax.Text) > 0d)
                            {
                                strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalSATax.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprTDS16":
                        {
                            // sprTDS16 and sprTDS16A each check their own total box. The Delete
                            // menu has no branch for sprTDS16, but Preview does.
                            if (Conversion.Val(txtTotalTDS16.Text) > 0d)
                            {
                                strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprTDS16A":
                        {
                            if (Conversion.Val(txtTDS16A.Text) > 0d)
                            {
                                strFooter = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprTDS26QB":
                        {
                            // The 26QB sheet is gated by txtSellerTDS.
                            if (Conversion.Val(txtSellerTDS.Text) > 0d)
                            {
                                strFooter = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprTCS":
                        {
                            // TCS sheet, gated by txtTotalTCS.
                            if (Conversion.Val(txtTotalTCS.Text) > 0d)
                            {
                                strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    case "sprITR2SchdTR":
                        {
                            // Gated by the total of tax on foreign source income, although the
                            // sheet name refers to Schedule TR.
                            if (Conversion.Val(txtTotTaxOnFSI.Text) > 0d)
                            {
                                strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    // The remaining cases return to the row-count rule and print with a null
                    // footer.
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

                    // The foreign asset sheets (FAA to FAG) are each checked against their own
                    // Sheet1 row count.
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

                    // Co-owner property sheet: printed only when it has rows, with no total
                    // footer.
                    case "sprITR2CoOwnerProp":
                        {
                            if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }

                    // The tenant sheet belongs to the group box toggled by btnTenantDetails. It
                    // can be previewed only after it has been clicked while that box is visible.
                    case "sprTenantDetails":
                        {
                            if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                            }

                            break;
                        }
                } // End Select
        }
    }
