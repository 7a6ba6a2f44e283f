/*
 * Handles the capital-gains grids on the return form. Each of the two schedule grids (112A and
 * 115AD) has a per-row calculation that runs while a cell is edited, and a totalling pass that
 * runs on change. The totalling pass sums the row results into text boxes, rounds them to whole
 * rupees and copies them into fixed rows of the LTCG grid. It then recalculates the LTCG grid
 * unless the form is loading. The other handlers grow grids by a row or column on advance,
 * maximise or minimise the director grid, and record the last-clicked grid in the shared
 * TPITRMod1.activeSpread field.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Rebuilds every 112A total from scratch, keeping each running sum as text in its text box
        /// and parsing it back with Conversion.Val on each row. Column 1 splits column 14 into a
        /// "BE" subtotal and an "AE" subtotal. For example, column 14 values of 1000.4 (BE), 500.3
        /// (AE) and 200 (blank) give a balance of 1700.7, which rounds to 1701. The same rows give
        /// subtotals of 1000 and 500, so txtTot112A is 1500, because rows marked neither way count
        /// only in the column totals.
        /// </summary>
        private void sprCG112A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            //// Calculation of New Schedule 112A
            txtSaleValue112A.Text = "";
            // The clearing must come first because Conversion.Val("") is 0, which makes each sum
            // start at zero instead of adding to the previous result.
            txtCostAcqWithoutIndx112A.Text = "";
            txtAcquisitionCost112A.Text = "";
            txtLTCGBeforelowerB1B2112A.Text = "";
            txtFairMktValueCapAst112A.Text = "";
            txtFMV112A.Text = "";
            txtExpExclCnctTransfer112A.Text = "";
            txtDeductions112A.Text = "";
            txtBalance112A.Text = "";
            txtTot112ABef23July.Text = "";
            txtTot112AAft23July.Text = "";
            txtTot112A.Text = "";

            // Record u/s 112A
            for (int intRow = 0, loopTo = Convert.ToInt16(sprCG112A_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo; intRow++)
            {
                // The loop covers rows 0 to NonEmptyRowCount-1. With no non-empty rows the bound
                // is -1 and the body never runs, so each box stays "" until the rounding step
                // turns it into "0".
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 13].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 14].Value));

                // The compare is binary (the false flag), so it is case-sensitive: "be" or an
                // empty cell matches neither branch.
                if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 1].Value, "BE", false))
                {
                    txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 14].Value));
                }

                else if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 1].Value, "AE", false))
                {
                    txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val(txtTot112AAft23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 14].Value));
                }
            }

            //// Rupee rounding off
            txtSaleValue112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue112A.Text)));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)));
            txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)));
            txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)));
            txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text)));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            txtExpExclCnctTransfer112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)));
            txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text)));
            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text)));
            txtTot112ABef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot112ABef23July.Text)));
            txtTot112AAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot112AAft23July.Text)));
            // The grand total adds the already-rounded subtotals instead of rounding the raw sum.
            // Math.Round on a double rounds halves to even, so subtotals of 0.5 and 0.5 each
            // become 0 and the total is 0, not 1.
            txtTot112A.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(txtTot112AAft23July.Text));
            // Fills column 4 of LTCG rows 60, 62 and 63. These writes happen before sprLTCG_Change
            // so that its recalculation reads the new values.
            sprLTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtBalance112A.Text);
            sprLTCG_Sheet1.Cells[62, 4].Value = Conversion.Val(txtTot112ABef23July.Text);
            sprLTCG_Sheet1.Cells[63, 4].Value = Conversion.Val(txtTot112AAft23July.Text);
            // While blnLoadFormITR is true, the LTCG cells are still updated but the LTCG
            // recalculation is not started from here.
            if (blnLoadFormITR == false)
            {
                sprLTCG_Change(null, null);
            }
        }

        /// <summary>
        /// Recomputes only the row being edited; the Change handler later sums those row results.
        /// Convert.ToInt16 throws OverflowException for a row index above 32767.
        /// </summary>
        private void sprCG112A_EditChange(object sender, EditorNotifyEventArgs e)
        {
            Cal_Capital112A(Convert.ToInt16(e.Row));
        }

        /// <summary>
        /// Does the same totalling as the 112A handler for the 115AD grid. The results go to LTCG
        /// rows 113, 115 and 116, passed through Math.Round again, which leaves the already-rounded
        /// values unchanged.
        /// </summary>
        private void sprCG115AD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            //// Calculation of New Schedule 115AD
            txtSaleValue115AD.Text = "";
            txtCostAcqWithoutIndx115AD.Text = "";
            txtAcquisitionCost115AD.Text = "";
            txtLTCGBeforelowerB1B2115AD.Text = "";
            txtFairMktValueCapAst115AD.Text = "";
            txtFMV115AD.Text = "";
            txtExpExclCnctTransfer115AD.Text = "";
            txtDeductions115AD.Text = "";
            txtBalance115AD.Text = "";
            txtTot115AD.Text = "";
            txtTot115ADAft23July.Text = "";
            txtTot115ADBef23July.Text = "";

            for (int intRow = 0, loopTo = Convert.ToInt16(sprCG115AD_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo; intRow++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 14].Value));

                if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 1].Value, "BE", false))
                {
                    txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 14].Value));
                }

                else if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 1].Value, "AE", false))
                {
                    txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADAft23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 14].Value));
                }
            }

            //// Rupee rounding off
            txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue115AD.Text)));
            txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)));
            txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)));
            txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
            txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV115AD.Text)));
            txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
            txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)));
            txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions115AD.Text)));
            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text)));
            txtTot115ADBef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot115ADBef23July.Text)));
            txtTot115ADAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot115ADAft23July.Text)));
            txtTot115AD.Text = Conversions.ToString(Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(txtTot115ADAft23July.Text));
            sprLTCG_Sheet1.Cells[113, 4].Value = System.Math.Round(Conversion.Val(txtBalance115AD.Text));
            sprLTCG_Sheet1.Cells[115, 4].Value = System.Math.Round(Conversion.Val(txtTot115ADBef23July.Text));
            sprLTCG_Sheet1.Cells[116, 4].Value = System.Math.Round(Conversion.Val(txtTot115ADAft23July.Text));
            if (blnLoadFormITR == false)
            {
                sprLTCG_Change(null, null);
            }
        }

        /// <summary>
        /// Derives the computed columns of one 115AD row in a fixed order, each step reading cells
        /// written by the step before. Column 6 is set only for "BE" rows. Column 11 is column 4
        /// times column 10, column 9 is the smaller of 6 and 11, and column 7 is the larger of 8
        /// and 9. Column 13 is 7 plus 12, and column 14 is 6 minus 13. For example, 100 × 12.5
        /// gives 1250 and 100 × 10 gives 1000, so column 9 is 1000. With column 8 at 1100, column 7
        /// is 1100; column 12 at 20 makes column 13 1120 and column 14 130.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
        {
            // This test reads column 0, while the totals handler splits its subtotals on column 1.
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                // The product is left unrounded here; the next line rounds it.
                sprCG115AD_Sheet1.Cells[intRow, 6].Value = Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value);
            }

            // The Round overload is chosen at run time from the cell value's type. For rows that
            // are not "BE", this rounds whatever column 6 already holds.
            sprCG115AD_Sheet1.Cells[intRow, 6].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { sprCG115AD_Sheet1.Cells[intRow, 6].Value }, null, null, null);
            sprCG115AD_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
            // IIf evaluates both values and keeps the smaller. On a tie it returns column 11,
            // which is the same number.
            sprCG115AD_Sheet1.Cells[intRow, 9].Value = Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value));
            sprCG115AD_Sheet1.Cells[intRow, 7].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value)) }, null, null, null);
            sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
            sprCG115AD_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value));
        }

        /// <summary>
        /// Applies the same column sequence as Cal_Capital115AD to one 112A row. The differences
        /// are that column 6 is rounded inside the "BE" branch and column 7 is not rounded itself.
        /// </summary>
        private void Cal_Capital112A(short intRow)
        {
            {
                // withBlock is only a local alias for the 112A sheet; every read and write below
                // goes to that sheet.
                var withBlock = sprCG112A_Sheet1;
                if (Operators.ConditionalCompareObjectEqual(withBlock.Cells[intRow, 0].Value, "BE", false))
                {
                    withBlock.Cells[intRow, 6].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 4].Value) * Conversion.Val(withBlock.Cells[intRow, 5].Value));
                }

                withBlock.Cells[intRow, 11].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 4].Value) * Conversion.Val(withBlock.Cells[intRow, 10].Value));

                // Scenario 1: Market Value Method Cost Acquisition
                withBlock.Cells[intRow, 9].Value = Interaction.IIf(Conversion.Val(withBlock.Cells[intRow, 11].Value) > Conversion.Val(withBlock.Cells[intRow, 6].Value), Conversion.Val(withBlock.Cells[intRow, 6].Value), Conversion.Val(withBlock.Cells[intRow, 11].Value));
                // Column 7 takes the larger of columns 8 and 9 as they stand; rounding happens
                // only when columns 13 and 14 are derived.
                withBlock.Cells[intRow, 7].Value = Interaction.IIf(Conversion.Val(withBlock.Cells[intRow, 9].Value) < Conversion.Val(withBlock.Cells[intRow, 8].Value), Conversion.Val(withBlock.Cells[intRow, 8].Value), Conversion.Val(withBlock.Cells[intRow, 9].Value));
                withBlock.Cells[intRow, 13].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 7].Value) + Conversion.Val(withBlock.Cells[intRow, 12].Value));
                withBlock.Cells[intRow, 14].Value = Math.Round(Conversion.Val(withBlock.Cells[intRow, 6].Value) - Conversion.Val(withBlock.Cells[intRow, 13].Value));
            }
        }

        /// <summary>
        /// Recomputes the edited 115AD row through Cal_Capital115AD, with the same Int16 limit on
        /// the row index.
        /// </summary>
        private void sprCG115AD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            Cal_Capital115AD(Convert.ToInt16(e.Row));
        }

        /// <summary>
        /// Each forward advance adds one row at the bottom of the 115AD sheet. When AdvanceNext is
        /// false, nothing changes.
        /// </summary>
        private void sprCG115AD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprCG115AD_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// Enlarges the director grid through MaximiseSpread while it has focus; the Leave handler
        /// below reverses this.
        /// </summary>
        private void sprDirector_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprDirector);
        }

        /// <summary>
        /// Shrinks the director grid again through MinimisedSprad when focus leaves it.
        /// </summary>
        private void sprDirector_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprDirector);
        }

        /// <summary>
        /// Each MouseDown handler overwrites the shared TPITRMod1.activeSpread with its own grid,
        /// so the field holds whichever grid last received a mouse press.
        /// </summary>
        private void sprclauseiv7provisio139iType_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
        }

        /// <summary>
        /// Records the director grid as the active spread in the shared module field.
        /// </summary>
        private void sprDirector_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDirector;
        }

        /// <summary>
        /// A forward advance adds one column to the long-term land sheet. SprLandWidth is called
        /// after the column exists so that the new column is included.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprLTCGLand_Sheet1;
                    withBlock.ColumnCount = withBlock.ColumnCount + 1;
                    TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                }
            }
        }

        /// <summary>
        /// Adds a column to the short-term land sheet on a forward advance, then runs SprLandWidth
        /// on it, in the same order as the long-term handler.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprSTCGLand_Sheet1;
                    withBlock.ColumnCount = withBlock.ColumnCount + 1;
                    TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                }
            }
        }

        /// <summary>
        /// Records the section 54 deduction grid as the active spread.
        /// </summary>
        private void sprCGDeduction54_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54;
        }

        /// <summary>
        /// Records the 54B deduction grid as the active spread.
        /// </summary>
        private void sprCGDeduction54B_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54B;
        }

        /// <summary>
        /// Records the 54D deduction grid as the active spread.
        /// </summary>
        private void sprCGDeduction54D_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54D;
        }

        /// <summary>
        /// Records the 54EC deduction grid as the active spread.
        /// </summary>
        private void sprCGDeduction54EC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54EC;
        }

        /// <summary>
        /// Records the 54F deduction grid as the active spread.
        /// </summary>
        private void sprCGDeduction54F_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54F;
        }

        /// <summary>
        /// Records the 54G deduction grid as the active spread.
        /// </summary>
        private void sprCGDeduction54G_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54G;
        }

        /// <summary>
        /// Records the 54GA deduction grid as the active spread.
        /// </summary>
        private void sprCGDeduction54GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54GA;
        }
    }
}
