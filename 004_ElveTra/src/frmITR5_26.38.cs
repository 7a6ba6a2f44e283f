/*
 * Handles events for several grids on the ITR-5 form: it writes messages into the validation
 * sheet, keeps three deduction total boxes equal to the sum of column 4 of their grids, and moves
 * from a clicked validation row to the tab and control stored in that row's cell Tags. It also
 * inserts rows into the grid and previews it, where the grid is whichever one
 * TPITRMod1.activeSpread refers to. Both menu actions depend on that shared field being set first,
 * and preview checks this. Preview prints a grid only when it has data: some grids are checked by
 * non-empty row count, others by a positive total in a matching text box.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Web;
using System.Diagnostics.CodeAnalysis;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Office.Interop.Word;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using FarPoint.Win.Spread;
using System.IO.Compression;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Puts strText in column 0 of row IntRowNum of the validation sheet; the row index is not
        /// checked against RowCount here, so the caller must pass a row that exists.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            // The sheet grows by one row per call only once it already holds 50 or more rows, for
            // example 50 becomes 51 so index 50 is usable; below 50 no row is added.
            if (sprValidation_Sheet1.RowCount >= 50)
                sprValidation_Sheet1.RowCount += 1;

            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        /// <summary>
        /// Recomputes the whole total on every change rather than adjusting it, so edits, clears
        /// and deletions are all reflected.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
        {
            // Clearing first makes Val of the empty text return 0, which seeds the running sum.
            txtTotalDeduction54D.Text = "";

            // Only rows below NonEmptyRowCount are summed; with no data the loop does not run and
            // the box stays empty.
            for (int intRow = 0; intRow <= sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; intRow++)
            {
                // Column 4 holds the amount; Val reads only a leading number, so text that does
                // not start with one counts as 0. With rows of 1000 and 2500 the box reads "1000"
                // and then "3500".
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[intRow, 4].Value));
            }
        }

        /// <summary>
        /// Same recompute-from-zero pattern as the 54D handler, applied to the 54G grid and its
        /// total box.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";

            for (int intRow = 0; intRow <= sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; intRow++)
            {
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[intRow, 4].Value));
            }
        }

        /// <summary>
        /// Same pattern again for the 54GA grid, summing column 4 into its own total box.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";

            for (int intRow = 0; intRow <= sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; intRow++)
            {
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[intRow, 4].Value));
            }
        }


        /// <summary>
        /// The clicked row is read from the validation sheet: the column 1 Tag holds the name of
        /// the control to focus, and the column 0 Tag identifies the tab to show.
        /// </summary>
        private void sprErrorReport_CellClick(object sender, CellClickEventArgs e)
        {
            // VB comparison semantics treat an empty Tag as equal to "", so rows without a target
            // control do nothing when clicked.
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false)))
            {
                // SelectTab is called late-bound, so the column 0 Tag is resolved at runtime to
                // whichever SelectTab overload fits its type; the tab must be shown before
                // focusing a control placed on it.
                NewLateBinding.LateCall(this.TabControl1, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);

                // Searches all nested child controls by Name, not just the form's direct children.
                System.Windows.Forms.Control[] argactiveControl = Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true);
                // If no control matches, nothing is focused; when several match, only the first is
                // focused.
                if (argactiveControl.Length > 0)
                    argactiveControl[0].Focus();

            }
        }

        /// <summary>
        /// Acts on the grid last recorded in activeSpread; unlike preview, this handler does not
        /// check that a grid has been chosen.
        /// </summary>
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void mnuPreview_Click(object sender, EventArgs e)
        {
            // Stays at its default unless a total-gated case below sets it, so grids checked by
            // row count print with no extra footer.
            string strExtraMessage = default;

            // activeSpread is only set once the user has clicked a grid, so preview is refused
            // until then.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // The /n codes break lines in the printed header; the Tag of the control that is
            // active when the menu is used is appended late-bound after the return-type line.
            string strHeader = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 /n /n", ActiveControl.Tag), "/n"));
            // Dispatch is by the grid's Name string; a grid whose name has no case here is
            // silently not printed.
            switch (TPITRMod1.activeSpread.Name)
            {
                // Grids like this one print only when they contain at least one non-empty row.
                case "sprAuditSec":
                    {
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);

                        break;
                    }

                case "sprManagingCompany":
                    {
                        if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);

                        break;
                    }

                case "sprMemberInfo":
                    {
                        if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);

                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);

                        break;
                    }

                // This case and the ones after it print only when a related total box parses above
                // zero, for example an empty or "0" txtHPTotal prints nothing.
                case "sprHouseProperty":
                    {
                        if (Conversion.Val(txtHPTotal.Text) > 0)
                        {
                            // The extra message sets font size 9 and bold, then right-aligns a
                            // Total line taken from the box's current text; only this case puts a
                            // space after "Total:".
                            strExtraMessage = "/fz\"9\"/fb1/rTotal: " + txtHPTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                // Gated by the txtUD1 total rather than by the grid's row count.
                case "sprSchUD":
                    {
                        if (Conversion.Val(txtUD1.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                case "sprDeduction":
                    {
                        if (Conversion.Val(txtTotalDeduction.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                // Uses txtSITAXTotal both as the print gate and as the footer value.
                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(txtSITAXTotal.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                // The TDS grids each use their own total box; this one reads txtTotalTDS2.
                case "sprTDS16A":
                    {
                        if (Conversion.Val(txtTotalTDS2.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS2.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (Conversion.Val(txtTotalTDS3.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS3.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if (Conversion.Val(txtTotalTCS.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                case "sprSch10AA":
                    {
                        if (Conversion.Val(txtTotal10AA.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtTotal10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                // This grid is gated by txtTotTaxOnFSI, which also supplies the footer total.
                case "sprITR2SchdTR":
                    {
                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0)
                        {
                            strExtraMessage = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        }

                        break;
                    }

                // From here to the end the cases return to the row-count check with no footer,
                // like the first seven cases.
                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                // Co-owner property rows print only if at least one row holds data.
                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }

                // Tenant details follow the same row-count rule; it is the last grid name this
                // preview recognizes.
                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strExtraMessage);
                        break;
                    }
            }
        }
    }
}
