/*
 * Keeps form totals in step with what is typed into several spreadsheet grids, plus one text-box
 * sum. Each grid's Change handler first sets its total text boxes to 0. It then walks rows 0 to
 * NonEmptyRowCount - 1 and adds each cell's Conversion.Val into those boxes. The totals are
 * carried in the box text between rows, re-parsed by Val and re-formatted by Conversions.ToString
 * at each step. The accumulated-amount grid also rewrites its own derived columns row by row
 * before summing, so its totals reflect the freshly computed values rather than stale ones.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        /// <summary>
        /// Recomputes derived columns 4, 6, 10 and (for most years) 14 on every row, then rebuilds
        /// the column totals in the txtAccumulate boxes. It also picks out the current financial
        /// year's column 1 amount.
        /// </summary>
        private void sprAmtAccumulatedDetail_Change(object sender, ChangeEventArgs e)
        {
            // The boxes must start at 0 because the loop adds to their current text; skipping this
            // would add the new sums on top of the previous run's totals.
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
            // The index is a checked short, so the non-empty row count must stay within the short
            // range. A row count of 0 gives an upper bound of -1, the loop body never runs and
            // every total stays 0.
            for (short i = 0, loopTo = checked((short)(sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                // Column 4 is column 1 minus column 3; for example 1000 - 200 = 800.
                // Conversion.Val turns a blank or non-numeric cell into 0, so empty cells subtract
                // nothing.
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 3].Value));
                // Column 6 is derived from the column 4 value written just above, so these three
                // assignments must keep this order; with the example, 800 - 100 in column 5 gives
                // 700.
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 5].Value));
                // Column 10 is what remains of column 6 after columns 7, 8 and 9: 700 - 50 - 20 -
                // 30 = 600.
                sprAmtAccumulatedDetail_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value));
                // Column 14 depends on the year text in column 0, compared exactly and
                // case-sensitively. For "2016-17" it is column 6 minus column 7. For "2017-18" it
                // is left as it stands. For any other text it is the sum of columns 8, 9, 12 and
                // 13.
                if (Operators.CompareString(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, "2016-17", false) == 0)
                {
                    sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 7].Value));
                }
                else if (Operators.CompareString(sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, "2017-18", false) != 0)
                {
                    sprAmtAccumulatedDetail_Sheet1.Cells[i, 14].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 9].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 13].Value));
                }
                // Each txtAccumulateN box sums column N - 1 (box 2 sums column 1, box 15 sums
                // column 14). These additions run after the derived cells are written, so boxes 5,
                // 7, 11 and 15 pick up this pass's computed values.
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
                // When a row's year text equals TPITRMod1.strFY, that row's column 1 amount is
                // copied into txtAmtAccumulated112. If several rows match, the last one wins. If
                // none match, the box keeps whatever it held before.
                if (Operators.CompareString(TPITRMod1.strFY, sprAmtAccumulatedDetail_Sheet1.Cells[i, 0].Text, false) == 0)
                {
                    txtAmtAccumulated112.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprAmtAccumulatedDetail_Sheet1.Cells[i, 1].Value)));
                }
            }
        }

        /// <summary>
        /// Rebuilds the Part C totals from columns 2, 4 and 5 of every non-empty row.
        /// </summary>
        private void sprSchKPartC_Change(object sender, ChangeEventArgs e)
        {
            // Reset before looping because each total is built by adding onto its own current
            // text.
            txtSchKPartC.Text = Conversions.ToString(0);
            txtSchKPartC1.Text = Conversions.ToString(0);
            txtSchKPartC2.Text = Conversions.ToString(0);
            var loopTo = sprSchKPartC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                // A row with 150 in column 2, after an earlier row with 100, leaves txtSchKPartC
                // at 250. Blank cells add 0.
                txtSchKPartC.Text = Conversions.ToString(Conversion.Val(txtSchKPartC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartC_Sheet1.Cells[i, 2].Value)));
                txtSchKPartC1.Text = Conversions.ToString(Conversion.Val(txtSchKPartC1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartC_Sheet1.Cells[i, 4].Value)));
                txtSchKPartC2.Text = Conversions.ToString(Conversion.Val(txtSchKPartC2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchKPartC_Sheet1.Cells[i, 5].Value)));
            }
        }

        /// <summary>
        /// Rebuilds the two Part D totals from columns 3 and 4, starting both at 0 so a re-run does
        /// not double them.
        /// </summary>
        private void sprSchKPartD_Change(object sender, ChangeEventArgs e)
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
        /// Rebuilds the Part E totals: box E sums column 1, E1 column 2, E2 column 3 and E3 column
        /// 4.
        /// </summary>
        private void sprSchKPartE_Change(object sender, ChangeEventArgs e)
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
        /// Conversion.Val reads a blank or non-numeric box as 0, so an empty arrears box leaves the
        /// house property income equal to the total; for example 50000 and 5000 give 55000.
        /// </summary>
        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text));
        }
    }
}
