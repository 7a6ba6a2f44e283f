/*
 * Keeps two capital-gains grids, sprCG112A and sprCG115AD, consistent with their totals and with
 * the sprLTCG sheet. When a cell is edited, Cal_Capital112A or Cal_Capital115AD recomputes the
 * derived columns of that one row. Each grid's Change handler re-sums every non-empty row into
 * text boxes, rounds them and copies three results into fixed cells of sprLTCG_Sheet1. Unless the
 * form-wide flag blnLoadFormITR is set, it then calls sprLTCG_Change directly. The remaining
 * handlers resize grids on focus, append rows or columns, and record the last-clicked grid in the
 * shared field TPITRMod1.activeSpread.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR3_25 : Form
	{
		/// <summary>
		/// Rebuilds all 112A totals from scratch. Each text box is cleared first and then used as
		/// its own running sum, because Conversion.Val("") is 0; without clearing, old totals would
		/// be added again.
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
			checked
			{
				// On an empty sheet lastRow is -1, so the loop body never runs and every total
				// ends as "0" after rounding. The cast to short sits inside the checked block and
				// throws OverflowException if the count exceeds short.MaxValue.
				short lastRow = (short)unchecked(sprCG112A_Sheet1.NonEmptyRowCount - 1);
				short num = 0;
				for (;;)
				{
					if (num > lastRow)
					{
						break;
					}
					// Conversion.Val parses only a leading number, so a cell holding non-numeric
					// text adds 0 rather than throwing. Columns 6 to 14 are summed into the boxes
					// in that order; column 10 goes to txtFMV112A and column 11 to
					// txtFairMktValueCapAst112A.
					txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 6].Value)));
					txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 7].Value)));
					txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 8].Value)));
					txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 9].Value)));
					txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 10].Value)));
					txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 11].Value)));
					txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 12].Value)));
					txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 13].Value)));
					txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 14].Value)));
					// Column 1 splits each row's balance (column 14) between the two sub-totals.
					// The comparison is case-sensitive, so "be" matches neither branch. A row with
					// neither code still counts in txtBalance112A but in neither split. For
					// example, balances 100 (BE), 50 (AE) and 30 (blank) give Balance 180 but
					// txtTot112A 150.
					if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[(int)num, 1].Value, "BE", false))
					{
						txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 14].Value)));
					}
					else if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[(int)num, 1].Value, "AE", false))
					{
						txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val(txtTot112AAft23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)num, 14].Value)));
					}
					num += 1;
				}
				// Rounding happens once, on the accumulated sums, not per row: 10.4 + 10.4 becomes
				// 21 here, where rounding each row would give 20. Math.Round(double) rounds
				// midpoints to even, so 2.5 becomes 2.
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
				// The grand total is built from the two already-rounded splits, not from the
				// unrounded row values.
				txtTot112A.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(txtTot112AAft23July.Text));
				// Pushes the balance and the two split totals into column 4 of sprLTCG_Sheet1,
				// rows 60, 62 and 63.
				sprLTCG_Sheet1.Cells[60, 4].Value = Conversion.Val(txtBalance112A.Text);
				sprLTCG_Sheet1.Cells[62, 4].Value = Conversion.Val(txtTot112ABef23July.Text);
				sprLTCG_Sheet1.Cells[63, 4].Value = Conversion.Val(txtTot112AAft23July.Text);
				// sprLTCG_Change is skipped while blnLoadFormITR is set. It is called directly
				// with null sender and arguments rather than being raised as an event.
				if (!blnLoadFormITR)
				{
					sprLTCG_Change(null, null);
				}
			}
		}

		/// <summary>
		/// Only the edited row is recomputed here. The totals boxes are rebuilt separately in
		/// sprCG112A_Change. A row index above short.MaxValue throws in the checked cast.
		/// </summary>
		private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			Cal_Capital112A(checked((short)e.Row));
		}

		/// <summary>
		/// Same summation as sprCG112A_Change, applied to the 115AD grid. Its results go to rows
		/// 113, 115 and 116 of column 4 in sprLTCG_Sheet1.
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
			checked
			{
				// An empty sheet gives lastRow -1, so no rows are summed and all boxes end as "0".
				short lastRow = (short)unchecked(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
				short num = 0;
				for (;;)
				{
					if (num > lastRow)
					{
						break;
					}
					txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 6].Value)));
					txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 7].Value)));
					txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 8].Value)));
					txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 9].Value)));
					txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 10].Value)));
					txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 11].Value)));
					txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 12].Value)));
					txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 13].Value)));
					txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 14].Value)));
					// Rows whose column 1 is neither "BE" nor "AE" add to txtBalance115AD only, so
					// txtTot115AD can be smaller than the balance.
					if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[(int)num, 1].Value, "BE", false))
					{
						txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 14].Value)));
					}
					else if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[(int)num, 1].Value, "AE", false))
					{
						txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADAft23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)num, 14].Value)));
					}
					num += 1;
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
				// The text boxes already hold whole numbers at this point, so Math.Round here
				// leaves the values unchanged.
				sprLTCG_Sheet1.Cells[113, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
				sprLTCG_Sheet1.Cells[115, 4].Value = Math.Round(Conversion.Val(txtTot115ADBef23July.Text));
				sprLTCG_Sheet1.Cells[116, 4].Value = Math.Round(Conversion.Val(txtTot115ADAft23July.Text));
				if (!blnLoadFormITR)
				{
					sprLTCG_Change(null, null);
				}
			}
		}

		/// <summary>
		/// Derives one 115AD row's computed columns from its inputs. Each step reads the column
		/// written just before it, so the order 6, 11, 9, 7, 13, 14 must be kept.
		/// </summary>
		private void Cal_Capital115AD(short intRow)
		{
			checked
			{
				// Only "BE" rows get column 6 overwritten with column 4 times column 5. Other rows
				// keep whatever column 6 already holds.
				if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[(int)intRow, 0].Value, "BE", false))
				{
					sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value));
				}
				// Column 6 is rounded for every row, not only "BE" rows, by a late-bound call to
				// Math.Round on the cell's current value. The copy-back flag may write the
				// argument into the cell, but the rounded result then overwrites it, so the net
				// effect is column 6 = Round(column 6).
				FarPoint.Win.Spread.Cell saleCell = sprCG115AD_Sheet1.Cells[(int)intRow, 6];
				object[] roundArgs = new object[]
				{
					saleCell.Value
				};
				bool[] copyBack = new bool[]
				{
					true
				};
				object rounded = NewLateBinding.LateGet(null, typeof(Math), "Round", roundArgs, null, null, copyBack);
				if (copyBack[0])
				{
					saleCell.Value = RuntimeHelpers.GetObjectValue(roundArgs[0]);
				}
				saleCell.Value = RuntimeHelpers.GetObjectValue(rounded);
				// Column 11 is column 4 times column 10, rounded.
				sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value)));
				// Column 9 becomes the smaller of column 6 and column 11; when the two are equal,
				// column 11 is taken. Interaction.IIf evaluates both branches before choosing.
				sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value))));
				// Column 7 becomes the larger of columns 8 and 9, rounded through another
				// late-bound Math.Round.
				sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
				{
					RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value))))
				}, null, null, null));
				// Column 13 is column 7 plus column 12, rounded.
				sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 12].Value)));
				// Column 14 is column 6 minus column 13 and may be negative. Example: col4 = 10,
				// col5 = 100 gives col6 = 1000; col10 = 120 gives col11 = 1200, so col9 = 1000;
				// with col8 = 800, col7 = 1000; with col12 = 50, col13 = 1050, so col14 = -50.
				sprCG115AD_Sheet1.Cells[(int)intRow, 14].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value)));
			}
		}

		/// <summary>
		/// Same column rules as Cal_Capital115AD, applied to the 112A grid with early-bound calls.
		/// The differences: column 6 is rounded only inside the "BE" branch, so other rows keep
		/// column 6 exactly as entered, and column 7 (the max of columns 8 and 9) is stored without
		/// rounding.
		/// </summary>
		private void Cal_Capital112A(short intRow)
		{
			checked
			{
				if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[(int)intRow, 0].Value, "BE", false))
				{
					sprCG112A_Sheet1.Cells[(int)intRow, 6].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 5].Value)));
				}
				// Column 11 must be written before column 9 is chosen, because column 9 compares
				// it with column 6.
				sprCG112A_Sheet1.Cells[(int)intRow, 11].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 4].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 10].Value)));
				sprCG112A_Sheet1.Cells[(int)intRow, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 11].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 11].Value))));
				sprCG112A_Sheet1.Cells[(int)intRow, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 9].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 9].Value))));
				sprCG112A_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 12].Value)));
				sprCG112A_Sheet1.Cells[(int)intRow, 14].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprCG112A_Sheet1.Cells[(int)intRow, 13].Value)));
			}
		}

		/// <summary>
		/// Recomputes only the edited 115AD row. Totals are left to sprCG115AD_Change.
		/// </summary>
		private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			Cal_Capital115AD(checked((short)e.Row));
		}

		/// <summary>
		/// When e.AdvanceNext is true, one more row is appended to the 115AD sheet so entry can
		/// continue below the last row.
		/// </summary>
		private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheet = sprCG115AD_Sheet1;
				checked
				{
					sheet.RowCount++;
				}
			}
		}

		/// <summary>
		/// On focus, sprDirector is handed to MaximiseSpread; leaving it hands it to
		/// MinimisedSprad.
		/// </summary>
		private void sprDirector_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprDirector);
		}

		private void sprDirector_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprDirector);
		}

		/// <summary>
		/// Each MouseDown handler in this class overwrites the shared TPITRMod1.activeSpread, so it
		/// refers to whichever of these grids was clicked last.
		/// </summary>
		private void sprclauseiv7provisio139iType_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
		}

		private void sprDirector_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDirector;
		}

		/// <summary>
		/// The land grids grow sideways. A column is added, and then SprLandWidth is called on the
		/// sheet after the new column exists.
		/// </summary>
		private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheet = sprLTCGLand_Sheet1;
				checked
				{
					sheet.ColumnCount++;
				}
				TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
			}
		}

		/// <summary>
		/// Same as sprLTCGLand_Advance, applied to the short-term land sheet.
		/// </summary>
		private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheet = sprSTCGLand_Sheet1;
				checked
				{
					sheet.ColumnCount++;
				}
				TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
			}
		}

		/// <summary>
		/// The six sprCGDeduction54 handlers follow the same pattern, each recording its own grid
		/// as TPITRMod1.activeSpread.
		/// </summary>
		private void sprCGDeduction54_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54;
		}

		private void sprCGDeduction54B_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54B;
		}

		private void sprCGDeduction54D_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54D;
		}

		private void sprCGDeduction54EC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54EC;
		}

		private void sprCGDeduction54F_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54F;
		}

		private void sprCGDeduction54G_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54G;
		}

		private void sprCGDeduction54GA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCGDeduction54GA;
		}
	}
}
