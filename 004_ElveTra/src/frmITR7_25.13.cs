/*
 * Recomputes derived values and running totals on this form whenever one of its spreadsheet grids
 * or a house-property text box changes. Each grid handler first resets its total boxes to zero. It
 * then walks row indexes 0 through NonEmptyRowCount - 1 and adds each cell into a box by
 * re-reading that box's text. Cells and text pass through Conversion.Val, so blank or non-numeric
 * values count as zero. The accumulated-amount handler also writes computed columns back into its
 * own grid before summing them.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Per row, column 4 = col1 - col3, column 6 = col4 - col5, and column 10 = col6 - col7 -
		/// col8 - col9. Each step reads the value written just before it, so the order matters. For
		/// example, col1=1000, col3=200, col5=100 and col7/8/9=50/30/20 give col4=800, col6=700 and
		/// col10=600.
		/// </summary>
		private void sprAmtAccumulatedDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The totals are cleared first because the loop adds onto whatever the boxes already
			// hold. Without this reset, every edit would stack on the previous totals.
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
			short A1 = 0;
			// B1 is the last row index. With no non-empty rows it is -1, the loop is skipped, and
			// every total stays 0. The checked short cast throws OverflowException if the row
			// count exceeds 32768.
			short B1 = checked((short)(sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1));
			while (A1 <= B1) {
				sprAmtAccumulatedDetail_Sheet1.Cells[A1, 4].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 1].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 3].Value);
				sprAmtAccumulatedDetail_Sheet1.Cells[A1, 6].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 4].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 5].Value);
				sprAmtAccumulatedDetail_Sheet1.Cells[A1, 10].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 6].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 7].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 8].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 9].Value);
				// Column 14 depends on the year label in column 0, using a case-sensitive
				// comparison. For "2016-17" it becomes col6 - col7. For "2017-18" it is left
				// untouched. For any other label it becomes col8 + col9 + col12 + col13.
				if (Operators.CompareString(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 0].Text, "2016-17", false) == 0) {
					sprAmtAccumulatedDetail_Sheet1.Cells[A1, 14].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 6].Value) - Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 7].Value);
				}
				else if (Operators.CompareString(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 0].Text, "2017-18", false) != 0) {
					sprAmtAccumulatedDetail_Sheet1.Cells[A1, 14].Value = Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 8].Value) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 9].Value) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 12].Value) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 13].Value);
				}
				// The total boxes follow a fixed mapping: txtAccumulate2 takes column 1, and from
				// txtAccumulate4 onward box n takes column n-1, up to txtAccumulate15 from column
				// 14. These sums use the column values just recomputed above.
				txtAccumulate2.Text = Conversions.ToString(Conversion.Val(txtAccumulate2.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 1].Value));
				txtAccumulate4.Text = Conversions.ToString(Conversion.Val(txtAccumulate4.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 3].Value));
				txtAccumulate5.Text = Conversions.ToString(Conversion.Val(txtAccumulate5.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 4].Value));
				txtAccumulate6.Text = Conversions.ToString(Conversion.Val(txtAccumulate6.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 5].Value));
				txtAccumulate7.Text = Conversions.ToString(Conversion.Val(txtAccumulate7.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 6].Value));
				txtAccumulate8.Text = Conversions.ToString(Conversion.Val(txtAccumulate8.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 7].Value));
				txtAccumulate9.Text = Conversions.ToString(Conversion.Val(txtAccumulate9.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 8].Value));
				txtAccumulate10.Text = Conversions.ToString(Conversion.Val(txtAccumulate10.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 9].Value));
				txtAccumulate11.Text = Conversions.ToString(Conversion.Val(txtAccumulate11.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 10].Value));
				txtAccumulate12.Text = Conversions.ToString(Conversion.Val(txtAccumulate12.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 11].Value));
				txtAccumulate13.Text = Conversions.ToString(Conversion.Val(txtAccumulate13.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 12].Value));
				txtAccumulate14.Text = Conversions.ToString(Conversion.Val(txtAccumulate14.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 13].Value));
				txtAccumulate15.Text = Conversions.ToString(Conversion.Val(txtAccumulate15.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 14].Value));
				// This copies column 1 of the row whose year label equals TPITRMod1.strFY. If
				// several rows match, the last one wins. If none match, txtAmtAccumulated112 keeps
				// its earlier text.
				if (Operators.CompareString(TPITRMod1.strFY, sprAmtAccumulatedDetail_Sheet1.Cells[A1, 0].Text, false) == 0) {
					txtAmtAccumulated112.Text = Conversions.ToString(Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[A1, 1].Value));
				}

				A1 = checked((short)(A1 + 1));
			}

		}
		/// <summary>
		/// Totals for this grid are taken from columns 2, 4 and 5, in the same reset-then-add
		/// pattern.
		/// </summary>
		private void sprSchKPartC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSchKPartC.Text = Conversions.ToString(0);
			txtSchKPartC1.Text = Conversions.ToString(0);
			txtSchKPartC2.Text = Conversions.ToString(0);
			// When the grid has no non-empty rows, n is -1 and the boxes stay at 0.
			int n = checked(sprSchKPartC_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= n; i = checked(i + 1)) {
				txtSchKPartC.Text = Conversions.ToString(Conversion.Val(txtSchKPartC.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[i, 2].Value));
				txtSchKPartC1.Text = Conversions.ToString(Conversion.Val(txtSchKPartC1.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[i, 4].Value));
				txtSchKPartC2.Text = Conversions.ToString(Conversion.Val(txtSchKPartC2.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[i, 5].Value));
			}

		}
		/// <summary>
		/// Totals for this grid are taken from columns 3 and 4 only.
		/// </summary>
		private void sprSchKPartD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSchKPartD1.Text = Conversions.ToString(0);
			txtSchKPartD2.Text = Conversions.ToString(0);
			int n = checked(sprSchKPartD_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= n; i = checked(i + 1)) {
				txtSchKPartD1.Text = Conversions.ToString(Conversion.Val(txtSchKPartD1.Text) + Conversion.Val(sprSchKPartD_Sheet1.Cells[i, 3].Value));
				txtSchKPartD2.Text = Conversions.ToString(Conversion.Val(txtSchKPartD2.Text) + Conversion.Val(sprSchKPartD_Sheet1.Cells[i, 4].Value));
			}

		}
		/// <summary>
		/// Totals for this grid are taken from columns 1 through 4, one box per column.
		/// </summary>
		private void sprSchKPartE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtSchKPartE.Text = Conversions.ToString(0);
			txtSchKPartE1.Text = Conversions.ToString(0);
			txtSchKPartE2.Text = Conversions.ToString(0);
			txtSchKPartE3.Text = Conversions.ToString(0);
			int n = checked(sprSchKPartE_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= n; i = checked(i + 1)) {
				txtSchKPartE.Text = Conversions.ToString(Conversion.Val(txtSchKPartE.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[i, 1].Value));
				txtSchKPartE1.Text = Conversions.ToString(Conversion.Val(txtSchKPartE1.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[i, 2].Value));
				txtSchKPartE2.Text = Conversions.ToString(Conversion.Val(txtSchKPartE2.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[i, 3].Value));
				txtSchKPartE3.Text = Conversions.ToString(Conversion.Val(txtSchKPartE3.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[i, 4].Value));
			}

		}
		/// <summary>
		/// This box is recomputed only when txtTotalHousePropIncome changes. Val reads only a
		/// leading numeric part, so "120abc" counts as 120 and empty text counts as 0.
		/// </summary>
		private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text));
		}
	}
}
