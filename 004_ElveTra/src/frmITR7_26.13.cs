/*
 * Recalculates the form's summary text boxes whenever one of its grids or the total house-property
 * text box changes. Each grid handler first sets its summary boxes to 0. It then walks rows 0
 * through NonEmptyRowCount - 1 and adds each column's value, parsed with Conversion.Val, into the
 * matching box, re-reading the box's text on every pass. The accumulated-amount grid also rewrites
 * several derived columns in each row before summing, so its totals include the freshly computed
 * values. The handlers share only the form's controls and the module value TPITRMod1.strFY.
 */
using System;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26
    {
        /// <summary>
        /// Row by row, this fills derived columns in dependency order: col4 = col1 - col3, then
        /// col6 = col4 - col5, then col10 = col6 - col7 - col8 - col9. Each step reads the cell
        /// just written, so reordering them would use stale values. For example, col1=100, col3=20,
        /// col5=10, col7=5, col8=3 and col9=2 give col4=80, col6=70 and col10=60.
        /// </summary>
        private void sprAmtAccumulatedDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Every total below is built by adding to the box's current text, so all boxes must
            // start at 0 or totals would carry over from the previous change.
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
            // With no non-empty rows loopTo is -1, so the loop is skipped and every total stays 0.
            var loopTo = (short)(sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value));
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value));
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value));
                // Column 14 depends on the row's label in column 0, compared case-sensitively. For
                // "2016-17" it is col6 - col7. For "2017-18" it is left as it was. Any other label
                // gets col8 + col9 + col12 + col13, for example 1 + 2 + 3 + 4 = 10.
                if (Operators.CompareString(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, "2016-17", false) == 0)
                {
                    sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value));
                }
                else if (Operators.CompareString(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, "2017-18", false) != 0)
                {
                    sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value));
                }

                // Each box gets one column: Accumulate2 takes col1, Accumulate4 takes col3, and
                // Accumulate5 through Accumulate15 take col4 through col14 in turn. Because this
                // runs after the derived cells are written in the same pass, totals for columns 4,
                // 6, 10 and 14 reflect this recalculation. Val reads the box's own text back each
                // time, so the running sum passes through a string on every row.
                txtAccumulate2.Text = Conversions.ToString(Conversion.Val(txtAccumulate2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value)));
                txtAccumulate4.Text = Conversions.ToString(Conversion.Val(txtAccumulate4.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value)));
                txtAccumulate5.Text = Conversions.ToString(Conversion.Val(txtAccumulate5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value)));
                txtAccumulate6.Text = Conversions.ToString(Conversion.Val(txtAccumulate6.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value)));
                txtAccumulate7.Text = Conversions.ToString(Conversion.Val(txtAccumulate7.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value)));
                txtAccumulate8.Text = Conversions.ToString(Conversion.Val(txtAccumulate8.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value)));
                txtAccumulate9.Text = Conversions.ToString(Conversion.Val(txtAccumulate9.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value)));
                txtAccumulate10.Text = Conversions.ToString(Conversion.Val(txtAccumulate10.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value)));
                txtAccumulate11.Text = Conversions.ToString(Conversion.Val(txtAccumulate11.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value)));
                txtAccumulate12.Text = Conversions.ToString(Conversion.Val(txtAccumulate12.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 11].Value)));
                txtAccumulate13.Text = Conversions.ToString(Conversion.Val(txtAccumulate13.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value)));
                txtAccumulate14.Text = Conversions.ToString(Conversion.Val(txtAccumulate14.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value)));
                txtAccumulate15.Text = Conversions.ToString(Conversion.Val(txtAccumulate15.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value)));
                // When the row's label in column 0 equals strFY, that row's column 1 is copied to
                // txtAmtAccumulated112. If several rows match, the last one wins. If none match,
                // the box keeps whatever it held, since it is not reset above.
                if (Operators.CompareString(TPITRMod1.strFY, sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, false) == 0)
                {
                    txtAmtAccumulated112.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value)));
                }
            }
        }

        /// <summary>
        /// This handler resets three totals and then sums grid columns 2, 4 and 5 over the
        /// non-empty rows into txtSchKPartC, txtSchKPartC1 and txtSchKPartC2.
        /// </summary>
        private void sprSchKPartC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchKPartC.Text = Conversions.ToString(0);
            txtSchKPartC1.Text = Conversions.ToString(0);
            txtSchKPartC2.Text = Conversions.ToString(0);
            // A grid with no non-empty rows leaves all three totals at 0.
            var loopTo = sprSchKPartC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtSchKPartC.Text = Conversions.ToString(Conversion.Val(txtSchKPartC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartC_Sheet1.Cells[i, 2].Value)));
                txtSchKPartC1.Text = Conversions.ToString(Conversion.Val(txtSchKPartC1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartC_Sheet1.Cells[i, 4].Value)));
                txtSchKPartC2.Text = Conversions.ToString(Conversion.Val(txtSchKPartC2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartC_Sheet1.Cells[i, 5].Value)));
            }
        }

        /// <summary>
        /// This handler uses the same reset-then-add pattern as the other grids: columns 3 and 4
        /// are summed into txtSchKPartD1 and txtSchKPartD2.
        /// </summary>
        private void sprSchKPartD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchKPartD1.Text = Conversions.ToString(0);
            txtSchKPartD2.Text = Conversions.ToString(0);
            var loopTo = sprSchKPartD_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                txtSchKPartD1.Text = Conversions.ToString(Conversion.Val(txtSchKPartD1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartD_Sheet1.Cells[i, 3].Value)));
                txtSchKPartD2.Text = Conversions.ToString(Conversion.Val(txtSchKPartD2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartD_Sheet1.Cells[i, 4].Value)));
            }
        }

        /// <summary>
        /// This handler sums columns 1 through 4 into txtSchKPartE through txtSchKPartE3, one
        /// column per box, after zeroing each box.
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
                txtSchKPartE.Text = Conversions.ToString(Conversion.Val(txtSchKPartE.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartE_Sheet1.Cells[i, 1].Value)));
                txtSchKPartE1.Text = Conversions.ToString(Conversion.Val(txtSchKPartE1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartE_Sheet1.Cells[i, 2].Value)));
                txtSchKPartE2.Text = Conversions.ToString(Conversion.Val(txtSchKPartE2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartE_Sheet1.Cells[i, 3].Value)));
                txtSchKPartE3.Text = Conversions.ToString(Conversion.Val(txtSchKPartE3.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartE_Sheet1.Cells[i, 4].Value)));
            }
        }

        /// <summary>
        /// House-property income is the total plus the arrear-rent amount, each parsed with Val, so
        /// blank text counts as 0. For example, "1500" and "" give "1500". Only a change in the
        /// total box triggers this recalculation.
        /// </summary>
        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text));
        }
    }
}
