/*
 * Event handlers and row calculators for two capital-gains grids, sprCG112A and sprCG115AD, which
 * share one pattern. Editing a cell recalculates that row's derived columns through
 * Cal_Capital112A or Cal_Capital115AD. A change then re-totals every used row into the form's text
 * boxes and copies three of the totals into fixed rows of column 4 of sprLTCG_Sheet1. Unless
 * blnLoadFormITR is set, sprLTCG_Change then runs, so changes to either grid reach the long-term
 * sheet. Advancing forward past the end of a grid appends a row.
 */
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;
using System.Data.OleDb;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        /// <summary>
        /// Whenever focus leaves the grid, sprUnlisted is handed to MinimisedSprad.
        /// </summary>
        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }

        /// <summary>
        /// A forward advance adds one row, so entry can continue below the last row. A backward
        /// advance leaves the row count unchanged.
        /// </summary>
        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprCG112A_Sheet1.RowCount = sprCG112A_Sheet1.RowCount + 1;
        }

        /// <summary>
        /// Rebuilds every 112A total from scratch on each change. The text boxes act as running
        /// accumulators, so they are blanked first; Val reads a blank box as 0, so totals never
        /// pile up across calls.
        /// </summary>
        private void sprCG112A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSaleValue112A.Text = "";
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
            short i;
            // Walks rows 0 through NonEmptyRowCount - 1 and sums columns 6 to 14 into one box
            // each. Column 10 goes to txtFMV112A and column 11 to txtFairMktValueCapAst112A.
            var loopTo = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 6].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 7].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 8].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 9].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 10].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 11].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 12].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 13].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 14].Value));
                // The column 14 balance is also split by the code in column 1. A row coded neither
                // "BE" nor "AE" counts in txtBalance112A but in neither split total, so txtTot112A
                // can be smaller than txtBalance112A.
                if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[i, 1].Value, "BE", false))
                {
                    txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 14].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[i, 1].Value, "AE", false))
                {
                    txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val(txtTot112AAft23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 14].Value));
                }
            }
            // Rounding happens only once, after the full sums, so fractional parts from separate
            // rows add up before rounding. Math.Round with no mode rounds halves to even: 2.5
            // becomes 2 and 3.5 becomes 4.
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
            // The combined total adds the two halves after each has been rounded. For example,
            // 1200.4 becomes 1200 and 300.6 becomes 301, giving 1501.
            txtTot112A.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(txtTot112AAft23July.Text));
            // Fixed rows 48, 49 and 50 of column 4 in sprLTCG_Sheet1 receive the balance and the
            // two split totals. These row indexes must match that sheet's layout.
            sprLTCG_Sheet1.Cells[48, 4].Value = Conversion.Val(txtBalance112A.Text);
            sprLTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(txtTot112ABef23July.Text);
            sprLTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtTot112AAft23July.Text);
            // While blnLoadFormITR is true the cascade into sprLTCG_Change is skipped.
            // sprLTCG_Change is called with null sender and args, so it must not depend on them.
            if (!blnLoadFormITR)
            {
                sprLTCG_Change(null, null);
            }
        }

        /// <summary>
        /// Recalculates only the edited row. The totals are rebuilt separately by the Change
        /// handler.
        /// </summary>
        private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital112A((short)e.Row);
        }

        /// <summary>
        /// Follows the same procedure as sprCG112A_Change, with the same column mapping and the
        /// same "BE"/"AE" split on column 1. Its results go to rows 89, 90 and 91 of
        /// sprLTCG_Sheet1.
        /// </summary>
        private void sprCG115AD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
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
            short i;
            var loopTo = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 6].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 7].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 8].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 9].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 10].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 11].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 12].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 13].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 14].Value));
                if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[i, 1].Value, "BE", false))
                {
                    txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 14].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[i, 1].Value, "AE", false))
                {
                    txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADAft23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 14].Value));
                }
            }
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
            // These values are passed through Math.Round again, which leaves the already rounded
            // text totals unchanged.
            sprLTCG_Sheet1.Cells[89, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            sprLTCG_Sheet1.Cells[90, 4].Value = Math.Round(Conversion.Val(txtTot115ADBef23July.Text));
            sprLTCG_Sheet1.Cells[91, 4].Value = Math.Round(Conversion.Val(txtTot115ADAft23July.Text));
            if (!blnLoadFormITR)
            {
                sprLTCG_Change(null, null);
            }
        }

        /// <summary>
        /// Derives one 115AD row from its inputs, in dependency order. Column 6 must be settled
        /// before 9, 9 before 7, 7 before 13, and 13 before 14; reordering these steps would use
        /// stale values.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
        {
            // Only when column 0 holds "BE" is column 6 computed as column 4 times column 5.
            // Otherwise the value already in column 6 is kept. Unlike Cal_Capital112A, the product
            // is not rounded at this step.
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                sprCG115AD_Sheet1.Cells[intRow, 6].Value = Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value);
            }
            // Column 6 is rounded here whether it was just computed or entered directly. The call
            // is late-bound, so the Math.Round overload is chosen at run time from the type of
            // value the cell holds.
            sprCG115AD_Sheet1.Cells[intRow, 6].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { sprCG115AD_Sheet1.Cells[intRow, 6].Value }, null, null, null);
            // Column 11 is column 4 times column 10, rounded.
            sprCG115AD_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
            // Column 9 gets the smaller of columns 6 and 11. IIf evaluates both branches before
            // choosing, and the result is a boxed double.
            sprCG115AD_Sheet1.Cells[intRow, 9].Value = Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value));
            // Column 7 gets the larger of columns 8 and 9, rounded through a late-bound Math.Round
            // on the boxed double.
            sprCG115AD_Sheet1.Cells[intRow, 7].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value)) }, null, null, null);
            // Column 13 is column 7 plus column 12, and column 14 is column 6 minus column 13. The
            // result is negative when deductions exceed the column 6 value.
            sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
            sprCG115AD_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value));
        }

        /// <summary>
        /// Works the same way as Cal_Capital115AD for the 112A grid, with two differences. Column 6
        /// is rounded as it is computed, and only under "BE". Column 7 is stored unrounded. For
        /// example, take columns 4=100, 5=50, 10=20, 8=3000 and 12=100. This gives column 6=5000
        /// and column 11=2000. Column 9 is min(2000, 5000)=2000 and column 7 is max(2000,
        /// 3000)=3000. Column 13 is then 3100 and column 14 is 1900.
        /// </summary>
        private void Cal_Capital112A(short intRow)
        {
            //Long Term
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                // The "BE" test here reads column 0, while sprCG112A_Change splits totals on
                // column 1.
                sprCG112A_Sheet1.Cells[intRow, 6].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value));
            }
            sprCG112A_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
            sprCG112A_Sheet1.Cells[intRow, 9].Value = Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
            sprCG112A_Sheet1.Cells[intRow, 7].Value = Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value));
            sprCG112A_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
            sprCG112A_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 13].Value));
        }

        /// <summary>
        /// Recalculates only the edited 115AD row. Totals follow from sprCG115AD_Change.
        /// </summary>
        private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital115AD((short)e.Row);
        }

        /// <summary>
        /// Works like sprCG112A_Advance: each forward advance appends exactly one row to the 115AD
        /// sheet.
        /// </summary>
        private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprCG115AD_Sheet1.RowCount = sprCG115AD_Sheet1.RowCount + 1;
        }
    }
}
