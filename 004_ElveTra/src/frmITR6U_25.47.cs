/*
 * Handles printing and grid bookkeeping for the spreadsheet grids on this tax-return form. Each
 * grid's MouseDown handler stores that grid in TPITRMod1.activeSpread, and the Preview menu
 * handler later reads that value to decide what to print, so a grid must be clicked before Preview
 * is chosen. Preview builds a page header from the form's fields and picks a gate for each grid by
 * its name: either the grid has rows with data, or a related total text box holds a positive
 * number. It then passes the header and an optional "Total" footer to TPITRMod1.PrintSpreadSheet.
 * ComboCloseUp handlers copy the text after a hyphen into the next column, and Advance handlers
 * add a row when entry runs past the sheet's end.
 */
using VB = Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

using BriteRex;

using System.Runtime.CompilerServices;
using System.Data.OleDb;
using FarPoint.Win.Spread;

using Microsoft.Office.Interop.Word;

namespace ElveTra
{
       public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Prints the last-clicked grid. The result is a single call to TPITRMod1.PrintSpreadSheet
        /// at most, made only when the grid's gate passes; when the gate fails, nothing is shown
        /// and the user gets no message.
        /// </summary>
        private void mnuPreview_Click(object sender, EventArgs e)
        {
            // strPrintFooter starts as null. Only the cases gated on a total text box assign it,
            // so grids gated on row count are printed with a null footer.
            string strPrintFooter = default, stringPrintHeader;
            // The MouseDown handlers in this class set activeSpread. Until one of them has fired,
            // the user is told to click a sheet first and the method returns before building the
            // header.
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // The header uses "/n" for line breaks and stacks the assessee name, the assessment
            // year held in TPITRMod1.strAY, the fixed return label and the Tag of whichever
            // control has focus. A null Tag concatenates as an empty string, so that line is
            // simply blank.
            stringPrintHeader = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-6 /n /n" + ActiveControl.Tag + "/n";
            // A null Name becomes "", which matches no case. A grid that has a MouseDown handler
            // but no case here, such as sprCG112A, reaches the end of the switch without printing.
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                // Row-count gate: NonEmptyRowCount counts rows that hold data, so an empty grid
                // gives 0 and nothing is printed.
                case "sprAuditSec":
                    {
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprHoldingStatus":
                    {
                        if (sprHoldingStatus_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprBusiness":
                    {
                        if (sprBusiness_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprKeyPersons":
                    {
                        if (sprKeyPersons_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprShareHolder":
                    {
                        if (sprShareHolder_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                // Value gate: Val reads the leading numeric part of the text. For example, "" or
                // "abc" gives 0 and is skipped, "1250.50" gives 1250.5 and prints, and "1,250"
                // gives 1 because Val stops at the comma. A zero or negative total means the grid
                // is not printed, even if it holds rows.
                case "sprHouseProperty":
                    {
                        if (VB.Conversion.Val(txtHousePropIncome.Text) > 0d)
                        {
                            // The footer uses Spread print codes: /fz"9" sets a 9-point font, /fb1
                            // turns bold on and /r right-aligns. The raw text box value follows
                            // "Total:". In this case there is a space after the colon; the other
                            // total footers have none.
                            strPrintFooter = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                case "sprSTCG3":
                    {
                        if (sprSTCG3_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprSTCG4":
                    {
                        if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                // Same pattern as the house-property case: the deduction-claim total gates the
                // print and also supplies the footer value.
                case "sprCGDeduct":
                    {
                        if (VB.Conversion.Val(txtTotalDeductClaim.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                case "sprOSOther":
                    {
                        if (VB.Conversion.Val(txtOtherGrossIncome.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                // The extra inner block does not change the flow; its break still leaves the
                // switch, so this case does not fall into the next one.
                case "sprOS2":
                    {
                        {
                            if (VB.Conversion.Val(txtDTAA.Text) > 0d)
                            {
                                strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                            }

                            break;
                        }
                    }

                // sprSchUD is gated on txtUD3 but never sets strPrintFooter, so it prints with the
                // null footer even though its gate is a value.
                case "sprSchUD":
                    {
                        if (VB.Conversion.Val(txtUD3.Text) > 0d)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprDeduction":
                    {
                        if (VB.Conversion.Val(txtTotalDeduction.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        if (VB.Conversion.Val(txtSITAXTotal.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (VB.Conversion.Val(txtTotalAdvanceTax.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if (VB.Conversion.Val(txtTDS16A.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (VB.Conversion.Val(txtSellerTDS.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if (VB.Conversion.Val(txtTotalTCS.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                case "sprSch10AA":
                    {
                        if (VB.Conversion.Val(txtTotalSch10AA.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtTotalSch10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                // This is the last value-gated case with a footer; every case from here to the end
                // of the switch goes back to the row-count gate.
                case "sprITR2SchdTR":
                    {
                        if (VB.Conversion.Val(txtTotTaxOnFSI.Text) > 0d)
                        {
                            strPrintFooter = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        }

                        break;
                    }

                // Row-count gated like the grids at the top of the switch; no footer is added.
                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);
                        break;
                    }

                // This is the last case. A grid whose NonEmptyRowCount is 0 here ends the method
                // without output.
                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, stringPrintHeader, strPrintFooter);

                        break;
                    }
            }
        }

        /// <summary>
        /// Each MouseDown handler records its own grid as the print target. Any mouse button
        /// triggers it, and the choice lasts until another grid is clicked, even after focus moves
        /// to a text box or menu.
        /// </summary>
        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditSec;
        }

        private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }

        private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFinishedProduct;
        }

        private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGoodsTraded;
        }

        /// <summary>
        /// After the dropdown closes, the handler reads column 7 of the edited row, whichever
        /// cell's combo raised the event. If that text contains a hyphen, the part after the first
        /// hyphen is trimmed and written to column 8. For example, "A - B" splits into "A " and "
        /// B", giving "B"; "A-B-C" gives only "B".
        /// </summary>
        private void sprHoldingStatus_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Without the Contains check, text with no hyphen would split into a single element
            // and index 1 would be out of range.
            if (sprHoldingStatus_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
                sprHoldingStatus_Sheet1.Cells[e.Row, 8].Text = VB.Strings.Trim(VB.Strings.Split(sprHoldingStatus_Sheet1.Cells[e.Row, 7].Text, "-")[1]);
            // Focus moves to column 9 of the same row whether or not column 8 was filled, so entry
            // continues past the filled column.
            sprHoldingStatus_Sheet1.SetActiveCell(e.Row, 9);
        }

        /// <summary>
        /// Same column-7-to-8 copy and column-9 focus as the holding-status handler. If the column
        /// layout changes, both handlers rely on the same indexes.
        /// </summary>
        private void sprSubsidaryStatus_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprSubsidaryStatus_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
                sprSubsidaryStatus_Sheet1.Cells[e.Row, 8].Text = VB.Strings.Trim(VB.Strings.Split(sprSubsidaryStatus_Sheet1.Cells[e.Row, 7].Text, "-")[1]);
            sprSubsidaryStatus_Sheet1.SetActiveCell(e.Row, 9);
        }

        /// <summary>
        /// Makes the subsidiary grid the target for the Preview handler. Note that the Preview
        /// switch has no case named for this grid.
        /// </summary>
        private void sprSubsidaryStatus_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSubsidaryStatus;
        }

        /// <summary>
        /// Spread raises Advance when keyboard navigation moves past the edge of the sheet. When
        /// AdvanceNext is true the move is forward, and one blank row is appended so typing can
        /// continue; for example, 5 rows become 6. Moving backward past the start adds nothing.
        /// </summary>
        private void sprSubsidaryStatus_Advance(object sender, AdvanceEventArgs e)
        {
            // Each forward advance adds exactly one row. Repeated Tab presses past the end
            // therefore keep growing the sheet, including with blank rows the user then leaves
            // empty.
            if (e.AdvanceNext)
                sprSubsidaryStatus_Sheet1.RowCount += 1;
        }

        private void sprHoldingStatus_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHoldingStatus;
        }

        private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHouseProperty;
        }

        private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }

        /// <summary>
        /// Same row-growing rule as the subsidiary grid, applied to the co-owner property sheet.
        /// Empty appended rows do not count toward NonEmptyRowCount in the Preview gate.
        /// </summary>
        private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITR2CoOwnerProp_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Selecting this grid lets the Preview handler print it through its row-count gate.
        /// </summary>
        private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2CoOwnerProp;
        }

        private void sprKeyPersons_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprKeyPersons;
        }

        private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRawmaterial;
        }

        private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch10AA;
        }

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void sprSchUD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchUD;
        }

        private void sprShareHolder_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprShareHolder;
        }

        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        /// <summary>
        /// Last of the target-recording handlers; a later click on any other grid replaces this
        /// choice before printing.
        /// </summary>
        private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTenantDetails;
        }
    }
}
