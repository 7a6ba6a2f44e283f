/*
 * Form logic for an ITR-5 return that records validation messages in a grid and, when one is
 * clicked, opens the tab and focuses the control named in its cell tags. It also keeps three
 * deduction totals in step with column 4 of their grids and acts on the spread stored in
 * TPITRMod1.activeSpread. Insert Row adds rows to that spread. Preview prints it with a header,
 * printing only when the grid has rows or its linked total is above zero. The header and total
 * strings use FarPoint Spread print codes: /n for a new line, /fz for font size, /fb1 for bold and
 * /r for right alignment.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Writes strText into column 0 of row IntRowNum of the validation grid. The grid grows by
        /// one row only once it already holds 50 or more rows, so callers below that size must pass
        /// a row index that already exists.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            // Example: with RowCount 50 the sheet becomes 51 rows before the text is written; with
            // RowCount 10 it stays at 10.
            if (sprValidation_Sheet1.RowCount >= 50)
                sprValidation_Sheet1.RowCount += 1;
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        /// <summary>
        /// Rebuilds the 54D total from scratch on every cell change rather than adjusting it by the
        /// changed amount, so edits and deletions are always reflected.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Clearing first makes the running sum start at zero, because Conversion.Val("")
            // returns 0.
            txtTotalDeduction54D.Text = "";
            // Sums column 4 over rows 0 to NonEmptyRowCount - 1, storing each partial sum back as
            // text. Val reads the leading number and gives 0 for blank or non-numeric cells; for
            // example, cells 1000, blank and 500 give "1500".
            for (int RCount = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; RCount <= loopTo; RCount++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[RCount, 4].Value));
        }

        /// <summary>
        /// Same recompute-from-zero pattern as the 54D handler, applied to the 54G grid and its
        /// total box.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            for (int RCount = 0, loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; RCount <= loopTo; RCount++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[RCount, 4].Value));
        }

        /// <summary>
        /// Same recompute-from-zero pattern, applied to the 54GA grid and its total box.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            for (int RCount = 0, loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; RCount <= loopTo; RCount++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[RCount, 4].Value));
        }

        /// <summary>
        /// Navigates from a clicked validation row to its source field. Column 0's tag identifies
        /// the tab to select and column 1's tag names the control to focus, both read from
        /// sprValidation_Sheet1 at the clicked row.
        /// </summary>
        private void sprErrorReport_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            // Rows whose column 1 tag compares equal to "" (binary comparison) carry no target and
            // are ignored.
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                var argCell = sprValidation_Sheet1.Cells[e.Row, 0];
                // Argument array and copy-back flags are built for a late-bound call.
                object[] argArgs = new object[] { argCell.Tag };
                bool[] argSaveBack = new bool[] { true };
                // Late binding lets the runtime pick the SelectTab overload that matches the tag's
                // actual type, such as a page name, an index or a TabPage.
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", argArgs, null, null, argSaveBack, true);
                // Writes any by-reference result of the late call back into the column 0 tag.
                if (argSaveBack[0])
                    argCell.Tag = RuntimeHelpers.GetObjectValue(argArgs[0]);
                string CtrlName = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag);
                // Controls.Find rejects a null or empty key, so that case uses an empty array
                // instead; searchAllChildren true reaches controls nested inside tab pages and
                // panels.
                var FoundCtrls = string.IsNullOrEmpty(CtrlName) ? new Control[0] : Controls.Find(CtrlName, true);
                // Only the first match gets focus; if no control has that name, nothing happens
                // after the tab switch.
                if (FoundCtrls.Length > 0)
                    FoundCtrls[0].Focus();
            }
        }

        /// <summary>
        /// Delegates to TPITRMod1.InsertRows with whichever spread is currently stored as active.
        /// </summary>
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        /// <summary>
        /// Prints the active spread if it has something to show, dispatching on the spread's Name.
        /// </summary>
        private void mnuPreview_Click(object sender, EventArgs e)
        {
            // Stays null for grids printed without a total line.
            string StrTotalPrint = null;
            // Without a stored active spread there is no grid to print, so the user is told to
            // click a sheet first.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // Header lines hold the assessee name, assessment year and return type, followed by
            // the Tag of the control focused at click time.
            string StrHeader = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + 
                "/n /n Return of Income : ITR-5 /n /n", ActiveControl.Tag), "/n"));
            // A null Name becomes "" and, like any unlisted grid name, matches no case, so nothing
            // is printed.
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                // Grids from here to sprRawmaterial print only when at least one row is non-empty,
                // with no total line.
                case "sprAuditSec":
                    {
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprManagingCompany":
                    {
                        if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprMemberInfo":
                    {
                        if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                // Grids from here to sprITR2SchdTR print only when their linked total box parses
                // above zero, so a blank, zero or negative total prints nothing.
                case "sprHouseProperty":
                    {
                        if (Conversion.Val(txtHPTotal.Text) > 0d)
                        {
                            // Adds a 9-point bold right-aligned total line; for example,
                            // txtHPTotal "25000" gives the footer text "Total: 25000". This case
                            // puts a space after the colon, while the other total cases do not.
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal: " + txtHPTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                case "sprSchUD":
                    {
                        // The sprSchUD grid is gated on txtUD1 rather than a box named for the
                        // grid.
                        if (Conversion.Val(txtUD1.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                // The deduction grid's total comes from txtTotalDeduction, which is separate from
                // the three section totals kept by the change handlers above.
                case "sprDeduction":
                    {
                        if (Conversion.Val(txtTotalDeduction.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(txtSITAXTotal.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                // Each TDS grid is tied to its own total box, here txtTotalTDS2 for sprTDS16A.
                case "sprTDS16A":
                    {
                        if (Conversion.Val(txtTotalTDS2.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS2.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (Conversion.Val(txtTotalTDS3.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS3.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if (Conversion.Val(txtTotalTCS.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                case "sprSch10AA":
                    {
                        if (Conversion.Val(txtTotal10AA.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtTotal10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                case "sprITR2SchdTR":   //Tax on FSI
                    {
                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0d)
                        {
                            StrTotalPrint = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        }

                        break;
                    }

                // From here to the end, grids again print based on non-empty row count, passing
                // the null total so no total line is added.
                case "sprSchBA":   
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);

                        break;
                    }

                // Foreign-income and foreign-asset schedules below each check their own sheet's
                // row count before printing the active spread.
                case "sprITR2SchdFSI":  
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprITR2SchFAC":   
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprITR2SchFAD":  
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprITR2SchFAE":  
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprITR2SchFAF": 
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprITR2SchFAG":    
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprSchITR2FAA":  
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprITR2SchFAB":   
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                // Co-owner and tenant grids follow the same row-count rule as the schedules above
                // them.
                case "sprITR2CoOwnerProp": 
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

                case "sprTenantDetails":  
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, StrHeader, StrTotalPrint);
                        break;
                    }

            }
        }
    }
}
