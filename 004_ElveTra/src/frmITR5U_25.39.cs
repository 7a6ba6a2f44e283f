/*
 * Handles two capital-gains entry grids, 112A and 115AD, which follow the same pattern. While a
 * cell is being edited, a per-row routine works out the row's derived columns from its inputs.
 * When a grid changes, its rows are summed into summary text boxes, and column 14 is also split by
 * the "BE"/"AE" code in column 1. Three of those totals are written into fixed cells of column 4
 * of sprLTCG, and that sheet's change handler then runs unless blnLoadFormITR is set. A forward
 * advance appends a row so entry can continue.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{
		private void sprUnlisted_Leave(System.Object sender, System.EventArgs e)
		{
			MinimisedSprad(sprUnlisted);
		}

		/// <summary>
		/// Only a forward advance (AdvanceNext true) appends one row. A backward advance leaves the
		/// row count as it is.
		/// </summary>
		private void sprCG112A_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if ((e.AdvanceNext)) {
				sprCG112A_Sheet1.RowCount += 1;
			}
		}

		private void sprCG112A_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Clearing each box to "" makes Conversion.Val read it as 0, so every sum starts from
			// zero. With an empty grid the loop is skipped, and after rounding every box shows
			// "0".
			short RowCurrent = 0;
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
			// The loop covers row indices 0 through NonEmptyRowCount - 1. The bound is narrowed to
			// short to match RowCurrent.
			int loopTo = Convert.ToInt16((sprCG112A_Sheet1.NonEmptyRowCount - 1));
			for (RowCurrent = 0; RowCurrent <= loopTo; RowCurrent++)
			{
				// The text boxes serve as accumulators. Each pass parses the running total with
				// Val, adds the cell, and stores the unrounded sum back as text, so rounding
				// happens once, after the loop.
				txtSaleValue112A.Text = Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 6].Value) + "";
				txtCostAcqWithoutIndx112A.Text = Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 7].Value) + "";
				txtAcquisitionCost112A.Text = Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 8].Value) + "";
				txtLTCGBeforelowerB1B2112A.Text = Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 9].Value) + "";
				txtFMV112A.Text = Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 10].Value) + "";
				txtFairMktValueCapAst112A.Text = Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 11].Value) + "";
				txtExpExclCnctTransfer112A.Text = Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 12].Value) + "";
				txtDeductions112A.Text = Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 13].Value) + "";
				txtBalance112A.Text = Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 14].Value) + "";
				// The comparison is binary, so it is case-sensitive. Rows whose column 1 is
				// neither "BE" nor "AE" add to txtBalance112A only, so txtTot112A can be smaller
				// than the balance total.
				if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[RowCurrent, 1].Value, "BE", false)))
				{
					// 23rd July 2024
					txtTot112ABef23July.Text = Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 14].Value) + "";
				}
				else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[RowCurrent, 1].Value, "AE", false)))
				{
					// 23rd July 2024
					txtTot112AAft23July.Text = Conversion.Val(txtTot112AAft23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[RowCurrent, 14].Value) + "";
				}
			}
			// Math.Round with no mode rounds midpoints to even: 1500.5 becomes 1500 and 1501.5
			// becomes 1502.
			txtSaleValue112A.Text = Math.Round(Conversion.Val(txtSaleValue112A.Text)) + "";
			txtCostAcqWithoutIndx112A.Text = Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)) + "";
			txtAcquisitionCost112A.Text = Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)) + "";
			txtLTCGBeforelowerB1B2112A.Text = Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)) + "";
			txtFMV112A.Text = Math.Round(Conversion.Val(txtFMV112A.Text)) + "";
			txtFairMktValueCapAst112A.Text = Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)) + "";
			txtExpExclCnctTransfer112A.Text = Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)) + "";
			txtDeductions112A.Text = Math.Round(Conversion.Val(txtDeductions112A.Text)) + "";
			txtBalance112A.Text = Math.Round(Conversion.Val(txtBalance112A.Text)) + "";
			txtTot112ABef23July.Text = Math.Round(Conversion.Val(txtTot112ABef23July.Text)) + "";
			txtTot112AAft23July.Text = Math.Round(Conversion.Val(txtTot112AAft23July.Text)) + "";
			// The grand total adds the two split totals after they are rounded. For example, 10.5
			// and 10.5 give 10 + 10 = 20 rather than a rounded 21.
			txtTot112A.Text = Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(txtTot112AAft23July.Text) + "";
			// Rows 48, 49 and 50 of column 4 in sprLTCG are fixed targets, so these indices must
			// follow any change to that sheet's layout.
			sprLTCG_Sheet1.Cells[48, 4].Value = Conversion.Val(txtBalance112A.Text);
			sprLTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(txtTot112ABef23July.Text);
			sprLTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtTot112AAft23July.Text);
			// Skipping this while blnLoadFormITR is true stops every grid change during a load
			// from recalculating sprLTCG. The handler is called with null sender and args, so it
			// must not rely on them.
			if (!blnLoadFormITR)
			{
				sprLTCG_Change(null, null);
			}
		}

		/// <summary>
		/// Only the edited row's derived columns are recalculated here. Convert.ToInt16 throws on a
		/// row index above 32767.
		/// </summary>
		private void sprCG112A_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			Cal_Capital112A(Convert.ToInt16(e.Row));
		}

		/// <summary>
		/// Works like the 112A change handler but on the 115AD grid, writing to rows 89 to 91 of
		/// sprLTCG.
		/// </summary>
		private void sprCG115AD_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short RowCurrent = 0;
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
			int loopTo = Convert.ToInt16((sprCG115AD_Sheet1.NonEmptyRowCount - 1));
			for (RowCurrent = 0; RowCurrent <= loopTo; RowCurrent++)
			{
				txtSaleValue115AD.Text = Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 6].Value) + "";
				txtCostAcqWithoutIndx115AD.Text = Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 7].Value) + "";
				txtAcquisitionCost115AD.Text = Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 8].Value) + "";
				txtLTCGBeforelowerB1B2115AD.Text = Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 9].Value) + "";
				txtFMV115AD.Text = Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 10].Value) + "";
				txtFairMktValueCapAst115AD.Text = Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 11].Value) + "";
				txtExpExclCnctTransfer115AD.Text = Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 12].Value) + "";
				txtDeductions115AD.Text = Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 13].Value) + "";
				txtBalance115AD.Text = Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 14].Value) + "";
				if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[RowCurrent, 1].Value, "BE", false)))
				{
					// 23rd July 2024
					txtTot115ADBef23July.Text = Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 14].Value) + "";
				}
				else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[RowCurrent, 1].Value, "AE", false)))
				{
					// 23rd July 2024
					txtTot115ADAft23July.Text = Conversion.Val(txtTot115ADAft23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[RowCurrent, 14].Value) + "";
				}
			}
			txtSaleValue115AD.Text = Math.Round(Conversion.Val(txtSaleValue115AD.Text)) + "";
			txtCostAcqWithoutIndx115AD.Text = Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)) + "";
			txtAcquisitionCost115AD.Text = Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)) + "";
			txtLTCGBeforelowerB1B2115AD.Text = Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)) + "";
			txtFMV115AD.Text = Math.Round(Conversion.Val(txtFMV115AD.Text)) + "";
			txtFairMktValueCapAst115AD.Text = Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)) + "";
			txtExpExclCnctTransfer115AD.Text = Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)) + "";
			txtDeductions115AD.Text = Math.Round(Conversion.Val(txtDeductions115AD.Text)) + "";
			txtBalance115AD.Text = Math.Round(Conversion.Val(txtBalance115AD.Text)) + "";
			txtTot115ADBef23July.Text = Math.Round(Conversion.Val(txtTot115ADBef23July.Text)) + "";
			txtTot115ADAft23July.Text = Math.Round(Conversion.Val(txtTot115ADAft23July.Text)) + "";
			txtTot115AD.Text = Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(txtTot115ADAft23July.Text) + "";
			// These values are rounded again before they are stored, although the text boxes
			// already hold whole numbers.
			sprLTCG_Sheet1.Cells[89, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
			sprLTCG_Sheet1.Cells[90, 4].Value = Math.Round(Conversion.Val(txtTot115ADBef23July.Text));
			sprLTCG_Sheet1.Cells[91, 4].Value = Math.Round(Conversion.Val(txtTot115ADAft23July.Text));
			if (!blnLoadFormITR)
			{
				sprLTCG_Change(null, null);
			}
		}

		/// <summary>
		/// Has the same column chain as Cal_Capital112A, but column 6 is rounded for every row and
		/// column 7 is rounded too.
		/// </summary>
		private void Cal_Capital115AD(short intRow)
		{
			// This test reads column 0, while the totals handlers read column 1. On rows that are
			// not "BE", column 6 keeps whatever value it already holds.
			if ((Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))))
			{
				sprCG115AD_Sheet1.Cells[intRow, 6].Value = Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value);
			}
			// Column 6 is rounded even when it was typed in rather than computed.
			sprCG115AD_Sheet1.Cells[intRow, 6].Value = Math.Round(Conversions.ToDouble(sprCG115AD_Sheet1.Cells[intRow, 6].Value));
			sprCG115AD_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
			// Column 9 takes the lower of column 11 and column 6. When the two are equal, column
			// 11 is chosen, which has the same value.
			sprCG115AD_Sheet1.Cells[intRow, 9].Value = Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value));
			// Column 7 takes the higher of column 9 and column 8.
			sprCG115AD_Sheet1.Cells[intRow, 7].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) ? Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) : Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value));
			sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
			// The balance is column 6 minus column 13 and goes negative when deductions exceed the
			// sale value.
			sprCG115AD_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value));
		}

		/// <summary>
		/// Fills the derived columns of one 112A row in dependency order, so each step reads values
		/// the previous step has just written. Worked example: col4=100 and col5=50 give col6=5000;
		/// col10=30 gives col11=3000; col9=min(3000,5000)=3000; with col8=2000,
		/// col7=max(3000,2000)=3000; with col12=100, col13=3100; col14=5000-3100=1900.
		/// </summary>
		private void Cal_Capital112A(short intRow)
		{
			if ((Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false))))
			{
				// Only "BE" rows get column 6 from column 4 × column 5. Any other row keeps its
				// own column 6 value, unrounded.
				sprCG112A_Sheet1.Cells[intRow, 6].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value));
			}
			// Column 11 is column 4 × column 10, rounded.
			sprCG112A_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
			sprCG112A_Sheet1.Cells[intRow, 9].Value = Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
			// Unlike the 115AD version, this maximum is stored without rounding.
			sprCG112A_Sheet1.Cells[intRow, 7].Value = Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value) ? Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value) : Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value);
			// Column 13 is column 7 plus column 12.
			sprCG112A_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
			sprCG112A_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 13].Value));
		}

		/// <summary>
		/// Recalculates the derived columns of the 115AD row being edited.
		/// </summary>
		private void sprCG115AD_EditChange(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			Cal_Capital115AD(Convert.ToInt16(e.Row));
		}

		/// <summary>
		/// Appends one row to the 115AD grid on a forward advance, as the 112A handler does.
		/// </summary>
		private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if ((e.AdvanceNext))
			{
				sprCG115AD_Sheet1.RowCount += 1;
			}
		}
	}
}
