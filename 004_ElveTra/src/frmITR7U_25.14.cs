/*
 * Recalculates derived columns and column totals whenever one of four spreadsheet grids changes,
 * and keeps one income text box equal to the sum of two others. Each grid handler resets its total
 * text boxes to 0, walks rows 0 through NonEmptyRowCount - 1, and adds each cell into a total by
 * re-parsing the box's current text with Val and writing the new sum back. A grid with no
 * non-empty rows leaves its totals at 0. The handlers share no state except the text boxes each
 * one owns.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the computed columns of each row first and then adds that row into the totals, so
        /// the totals include the values just computed.
        /// </summary>
        private void sprAmtAccumulatedDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAccumulate2.Text = Conversions.ToString(0);
            txtAccumulate4.Text = Conversions.ToString(0);
            txtAccumulate5.Text = Conversions.ToString(0);
            txtAccumulate6.Text = Conversions.ToString(0);
            txtAccumulate7.Text = Conversions.ToString(0);
            txtAccumulate8.Text = Conversions.ToString(0);
            txtAccumulate9.Text = Conversions.ToString(0);
            txtAccumulate10.Text = Conversions.ToString(0);
            txtAccumulate11.Text = Conversions.ToString(0);
            txtAccumulate12.Text = Conversions.ToString(0);
            txtAccumulate13.Text = Conversions.ToString(0);
            txtAccumulate14.Text = Conversions.ToString(0);
            txtAccumulate15.Text = Conversions.ToString(0);
            // When the grid is empty, loopTo is -1 and the loop body never runs.
            var loopTo = (short)(sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                // These steps must run in this order because each one reads the column written
                // just before it. Column 4 is column 1 minus column 3, column 6 is column 4 minus
                // column 5, and column 10 is column 6 minus columns 7, 8 and 9. For example, with
                // column 1 = 1000, column 3 = 200, column 5 = 100 and columns 7, 8 and 9 = 50, 20
                // and 30, the results are column 4 = 800, column 6 = 700 and column 10 = 600.
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value);
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value);
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value);
                // Column 14 is chosen by an exact, case-sensitive match on the column 0 text. A
                // "2016-17" row gets column 6 minus column 7. A "2017-18" row keeps whatever
                // column 14 already holds. Every other row gets columns 8 + 9 + 12 + 13.
                if (Operators.CompareString(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, "2016-17", false) == 0)
                {
                    sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value);
                }
                else if (Operators.CompareString(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, "2017-18", false) != 0)
                {
                    sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value);
                }
                // Val reads an empty or non-numeric cell as 0, so blank cells add nothing to the
                // totals.
                txtAccumulate2.Text = Conversions.ToString(Conversion.Val(txtAccumulate2.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value));
                txtAccumulate4.Text = Conversions.ToString(Conversion.Val(txtAccumulate4.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value));
                txtAccumulate5.Text = Conversions.ToString(Conversion.Val(txtAccumulate5.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value));
                txtAccumulate6.Text = Conversions.ToString(Conversion.Val(txtAccumulate6.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value));
                txtAccumulate7.Text = Conversions.ToString(Conversion.Val(txtAccumulate7.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value));
                txtAccumulate8.Text = Conversions.ToString(Conversion.Val(txtAccumulate8.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value));
                txtAccumulate9.Text = Conversions.ToString(Conversion.Val(txtAccumulate9.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value));
                txtAccumulate10.Text = Conversions.ToString(Conversion.Val(txtAccumulate10.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value));
                txtAccumulate11.Text = Conversions.ToString(Conversion.Val(txtAccumulate11.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value));
                txtAccumulate12.Text = Conversions.ToString(Conversion.Val(txtAccumulate12.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value));
                txtAccumulate13.Text = Conversions.ToString(Conversion.Val(txtAccumulate13.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value));
                txtAccumulate14.Text = Conversions.ToString(Conversion.Val(txtAccumulate14.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value));
                // This total reads column 14 after the branch above has set it for the current
                // row.
                txtAccumulate15.Text = Conversions.ToString(Conversion.Val(txtAccumulate15.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value));
                // Copies column 1 of the row whose column 0 equals TPITRMod1.strFY. If several
                // rows match, the last one wins. If none match, txtAmtAccumulated112 keeps its
                // previous text.
                if (Operators.CompareString(TPITRMod1.strFY, sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, false) == 0)
                {
                    txtAmtAccumulated112.Text = Conversions.ToString(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value));
                }
            }
        }
    
        /// <summary>
        /// Rebuilds three totals from columns 2, 4 and 5 by the same reset-then-accumulate pattern.
        /// Any cell change triggers a full recount rather than an adjustment by the changed cell's
        /// difference.
        /// </summary>
        private void sprSchKPartC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchKPartC.Text = Conversions.ToString(0);
            txtSchKPartC1.Text = Conversions.ToString(0);
            txtSchKPartC2.Text = Conversions.ToString(0);
            var loopTo = sprSchKPartC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtSchKPartC.Text = Conversions.ToString(Conversion.Val(txtSchKPartC.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[i, 2].Value));
                txtSchKPartC1.Text = Conversions.ToString(Conversion.Val(txtSchKPartC1.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[i, 4].Value));
                txtSchKPartC2.Text = Conversions.ToString(Conversion.Val(txtSchKPartC2.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[i, 5].Value));
            }
        }
    
        /// <summary>
        /// Sums columns 3 and 4 into two totals. The totals start at 0 each time, so repeated
        /// Change events do not double-count.
        /// </summary>
        private void sprSchKPartD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchKPartD1.Text = Conversions.ToString(0);
            txtSchKPartD2.Text = Conversions.ToString(0);
            var loopTo = sprSchKPartD_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtSchKPartD1.Text = Conversions.ToString(Conversion.Val(txtSchKPartD1.Text) + Conversion.Val(sprSchKPartD_Sheet1.Cells[i, 3].Value));
                txtSchKPartD2.Text = Conversions.ToString(Conversion.Val(txtSchKPartD2.Text) + Conversion.Val(sprSchKPartD_Sheet1.Cells[i, 4].Value));
            }
        }
    
        /// <summary>
        /// Sums columns 1 through 4 into four totals, one text box per column.
        /// </summary>
        private void sprSchKPartE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchKPartE.Text = Conversions.ToString(0);
            txtSchKPartE1.Text = Conversions.ToString(0);
            txtSchKPartE2.Text = Conversions.ToString(0);
            txtSchKPartE3.Text = Conversions.ToString(0);
            var loopTo = sprSchKPartE_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtSchKPartE.Text = Conversions.ToString(Conversion.Val(txtSchKPartE.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[i, 1].Value));
                txtSchKPartE1.Text = Conversions.ToString(Conversion.Val(txtSchKPartE1.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[i, 2].Value));
                txtSchKPartE2.Text = Conversions.ToString(Conversion.Val(txtSchKPartE2.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[i, 3].Value));
                txtSchKPartE3.Text = Conversions.ToString(Conversion.Val(txtSchKPartE3.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[i, 4].Value));
            }
        }
    
        /// <summary>
        /// Keeps txtHousePropIncome equal to the parsed total plus the parsed arrear rent, so 5000
        /// and 1200 give 6200. Only this box's changes trigger the update, so editing
        /// txtArrearRent25B alone does not refresh the sum.
        /// </summary>
        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text));
        }
    }
}
