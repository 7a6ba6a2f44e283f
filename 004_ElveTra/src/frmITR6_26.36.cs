/*
 * Event handlers for a tax-return form that keep derived values in step with user input across
 * FarPoint Spread grids and text boxes. Several grids share one pattern: a column-0 entry of the
 * form 'code - description' is split at its hyphen into a code column and a description column
 * when a combo closes or a key is pressed. Advance handlers grow grids by a row, Change handlers
 * re-total grid columns into text boxes, and TextChanged handlers sum text boxes into other text
 * boxes. Assigning a text box's Text raises its own TextChanged, so totals cascade, e.g. the STCG
 * parts into txtTotalSTCG and then into txtCGIncome. Numbers are read with Conversion.Val, so
 * blank text counts as zero and only a leading numeric prefix is read.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_26 : Form
	{

		/// <summary>
		/// When a combo editor closes, splits column 0 at its hyphen, keeping the trimmed text
		/// before it in column 0 and moving the text after it to column 1, then puts the active
		/// cell on column 2 of the same row. Example: 'ABC - Tools' becomes 'ABC' and 'Tools'. With
		/// more hyphens only the first two pieces are used, so 'A - B - C' gives 'A' and 'B'.
		/// </summary>
		private void sprSchITR2FAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			// Contains is turned into a string and compared with the string of true, which acts as
			// a plain boolean test. After one split column 0 holds no hyphen, so running this
			// again leaves the row unchanged.
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text);
				sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Does the same split as the close-up handler, but on the active row when a key goes down,
		/// and leaves the active cell where it is.
		/// </summary>
		private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Splits on key up with the pieces placed the other way round: the text before the hyphen
		/// goes to column 1 and the text after it to column 0. When key down has already split the
		/// same text, column 0 holds no hyphen here and nothing changes.
		/// </summary>
		private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Stores this grid in the static TPITRMod1.activeSpread, state shared beyond this form, so
		/// that field holds whichever grid was clicked last.
		/// </summary>
		private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAC;
		}

		/// <summary>
		/// Same split and move to column 2 as the FAC close-up handler, applied to the FAD grid.
		/// </summary>
		private void sprSchITR2FAD_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text);
				sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Key-down split for FAD: before-hyphen text to column 0, after-hyphen text to column 1.
		/// </summary>
		private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-up split for FAD with the pieces placed in columns 1 and 0, as in the FAC key-up
		/// handler.
		/// </summary>
		private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Same split and move to column 2, applied to the FAF grid.
		/// </summary>
		private void sprSchITR2FAF_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text);
				sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-up split for FAF; the before-hyphen piece lands in column 1 and the after-hyphen
		/// piece in column 0.
		/// </summary>
		private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// For the FAG grid the split is done but, unlike the other close-up handlers, the active
		/// cell is not moved.
		/// </summary>
		private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text);
				sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-up split for FAG with the pieces placed in columns 1 and 0.
		/// </summary>
		private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Close-up split for the FAA grid, which is also the grid its MouseDown handler records as
		/// active.
		/// </summary>
		private void sprSchITR2FAA_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text);
				sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-up split for FAA with the pieces placed in columns 1 and 0.
		/// </summary>
		private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// The FA2, FA3 and FA4 grids handle only combo close-up here, each with the same split of
		/// column 0 into columns 0 and 1 and a move to column 2.
		/// </summary>
		private void sprSchITR2FA2_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA3_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
		}

		private void sprSchITR2FA4_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// On the FAE grid the combo sits in column 10, so the split writes columns 10 and 11, yet
		/// the active cell still moves to column 2.
		/// </summary>
		private void sprITR2SchFAE_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text);
				sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAE_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Records FAA in the same shared TPITRMod1.activeSpread field used by the FAC grid, so the
		/// last click on either grid wins.
		/// </summary>
		private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FAA;
		}

		/// <summary>
		/// When the event reports a forward advance, grows the grid by one row; a backward advance
		/// changes nothing.
		/// </summary>
		private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					// checked makes an overflowing row count throw OverflowException instead of
					// wrapping to a negative value.
					sprTDS16A_Sheet1.RowCount++;
				}
			}
		}

		/// <summary>
		/// Same one-row growth on forward advance, for the 26QB TDS grid.
		/// </summary>
		private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprTDS26QB_Sheet1.RowCount++;
				}
			}
		}

		/// <summary>
		/// Same one-row growth on forward advance, for the TCS grid.
		/// </summary>
		private void sprTCS_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked
				{
					sprTCS_Sheet1.RowCount++;
				}
			}
		}

		/// <summary>
		/// Recomputes the TCS total and, row by row, the column-10 figure from columns 5 to 8
		/// depending on the party named in column 0.
		/// </summary>
		private void sprTCS_Change(object sender, ChangeEventArgs e)
		{
			txtTotalTCS.Text = "";
			// For an empty grid num is -1 and the loop body never runs, leaving the total blank
			// rather than 0.
			int num = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				// The running total is kept as text and parsed back each pass, adding columns 7
				// and 8 of every row whatever column 0 says.
				txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 8].Value)));
				// The comparison is exact and case-sensitive, so only the full text 'S - Self'
				// matches. For such a row column 10 is column 5 minus columns 7 and 8; e.g. 1000,
				// 300 and 200 give 500.
				if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "S - Self", false) == 0)
				{
					sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 8].Value));
				}
				// 'O - Other Person' uses column 6 minus column 7 instead, ignoring column 8. Rows
				// with any other column-0 text keep their column-10 value, subject only to the
				// clamp below.
				if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "O - Other Person", false) == 0)
				{
					sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 7].Value));
				}
				// Negative results are floored at 0, e.g. 100 - 80 - 50 = -30 is stored as 0.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 10].Value)) < 0.0)
				{
					sprTCS_Sheet1.Cells[i, 10].Value = 0;
				}
			}
		}

		/// <summary>
		/// Rebuilds txtTDS16A as the sum of column 9 over rows 0 to NonEmptyRowCount - 1. Each
		/// write to the box raises its TextChanged, so txtTDSPaid is recomputed on every pass and
		/// ends with the final total.
		/// </summary>
		private void sprTDS16A_Change(object sender, ChangeEventArgs e)
		{
			txtTDS16A.Text = "";
			int num = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 9].Value)));
			}
		}

		/// <summary>
		/// Sums column 10 into txtSellerTDS, starting from '0' rather than blank. The cell value is
		/// added through a late-bound object add instead of Val, so its runtime type decides how it
		/// combines with the running double.
		/// </summary>
		private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
		{
			txtSellerTDS.Text = Conversions.ToString(0);
			int num = checked(sprTDS26QB_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[i, 10].Value));
			}
		}

		/// <summary>
		/// Recomputes txtBusinessIncome as the sum of five boxes each time it runs; blank boxes
		/// count as zero.
		/// </summary>
		private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
		{
			txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txt115BBG.Text) + Conversion.Val(txtRawdiambusiness.Text));
		}

		/// <summary>
		/// Routes house-property income into the current-year set-off grid: zero or a positive
		/// amount goes to txtHPIncome and cell [1,1] with cell [0,2] cleared, while a negative
		/// amount is stored as a positive loss in [0,2] with the other two set to 0. Example: -5000
		/// puts 5000 in [0,2].
		/// </summary>
		private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtHousePropIncome.Text) >= 0.0)
			{
				txtHPIncome.Text = Conversions.ToString(Conversion.Val(txtHousePropIncome.Text));
				sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtHousePropIncome.Text);
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
			}
			else
			{
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = -Conversion.Val(txtHousePropIncome.Text);
				sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
				txtHPIncome.Text = Conversions.ToString(0);
			}
			// The set-off grid's change handler is called directly with null sender and args, so
			// it must not rely on either; this keeps the set-off figures current after the cells
			// above are written.
			sprCurrYearSetoff_Change(null, null);
		}

		/// <summary>
		/// txtTotalOtherSourceIncome is the same three-box sum here and in the two handlers at the
		/// end, so whichever of the three parts changes, the total is rebuilt.
		/// </summary>
		private void txtIncSplRate_TextChanged(object sender, EventArgs e)
		{
			txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
		}

		/// <summary>
		/// Copies only the numeric value, so text such as '1,000' reaches txtDeduction10A as '1'
		/// because Val stops at the comma.
		/// </summary>
		private void txtTotalSch10AA_TextChanged(object sender, EventArgs e)
		{
			txtDeduction10A.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text));
		}

		/// <summary>
		/// Sums four short-term gain parts; writing txtTotalSTCG then raises its TextChanged, which
		/// rolls the total into txtCGIncome.
		/// </summary>
		private void txtSTGCAppRate_TextChanged(object sender, EventArgs e)
		{
			txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTGCAppRate.Text) + Conversion.Val(txtSTCGDTAARate.Text) + Conversion.Val(txtSTCG20Per.Text));
		}

		/// <summary>
		/// A net negative long-term figure is shown as 0, e.g. -200 and 100 give 0, not -100.
		/// </summary>
		private void txtLTCG125Per_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtLTCGDTAARate.Text) + Conversion.Val(txtLTCG125Per.Text) > 0.0)
			{
				txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCGDTAARate.Text) + Conversion.Val(txtLTCG125Per.Text));
			}
			else
			{
				txtLTCG.Text = Conversions.ToString(0);
			}
		}

		/// <summary>
		/// Adds the short- and long-term totals into txtCGIncome with the same floor at 0. txtLTCG
		/// is read already floored, so a short-term loss can still offset a long-term gain: -300
		/// and 500 give 200, while -300 and 0 give 0.
		/// </summary>
		private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text) > 0.0)
			{
				txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
			}
			else
			{
				txtCGIncome.Text = Conversions.ToString(0);
			}
		}

		/// <summary>
		/// Copies the numeric value across; as with the other copy handlers, Val drops any text
		/// after the first non-numeric character.
		/// </summary>
		private void txtAmtTaxCredUs115JAA_TextChanged(object sender, EventArgs e)
		{
			txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(txtAmtTaxCredUs115JAA.Text));
		}

		private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
		{
			txtRelief90.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text));
		}

		private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
		{
			txtRelief91.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text));
		}

		/// <summary>
		/// txtTDSPaid is the sum of both TDS boxes and is rebuilt from either one, so this handler
		/// and the next must keep the same formula.
		/// </summary>
		private void txtTDS16A_TextChanged(object sender, EventArgs e)
		{
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}

		private void txtSellerTDS_TextChanged(object sender, EventArgs e)
		{
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}

		private void txtOtherIncome_TextChanged(object sender, EventArgs e)
		{
			txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
		}

		private void txtRaceHorseIncome_TextChanged(object sender, EventArgs e)
		{
			txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
		}
	}
}
