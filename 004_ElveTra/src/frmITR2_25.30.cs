/*
 * Event handlers for a partial WinForms form, built on FarPoint Spread grids, that total grid
 * columns into text boxes and push results into other sheets. sprITRDetails is one detail grid
 * shared by several purposes, and the string field ITRDetailsTag decides which column it sums and
 * where its rows go. btnITRDetails_Click hides the detail group and re-runs the detail total. It
 * then rebuilds one of dtLTCG_Improve, dtSal_89A or dtESOP from the grid and, for two tags, writes
 * results into sprLTCGLand or sprSalary and fires their Change handlers. The CG112A and CG115AD
 * handlers total their grids into text boxes and copy figures into fixed rows of sprLTCG. They
 * cascade into sprLTCG_Change only while blnLoadFormITR is false.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;

using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{
		/// <summary>
		/// Recolours the edited row once the column 0 combo closes. The comparison is exact and
		/// case-sensitive on the cell text, so only "O - Other PAN" shades columns 6, 10, 11 and 12
		/// grey and leaves 7 and 8 white. Any other value, including blank, gives the reverse
		/// pattern. Only BackColor changes; nothing is locked or cleared.
		/// </summary>
		private void sprTDS26QB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
			{
				sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
				sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
				sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
				sprTDS26QB_Sheet1.Cells[e.Row, 12].BackColor = Color.FromArgb(224, 224, 224);
				sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
				sprTDS26QB_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
			}
			else
			{
				sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
				sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
				sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
				sprTDS26QB_Sheet1.Cells[e.Row, 12].BackColor = Color.White;
				sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
				sprTDS26QB_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
			}
			return;
		}

		/// <summary>
		/// Works out which detail column holds the amount. Sal_89A and ESOP use column 2,
		/// LTCG_ImproveIndex uses column 3, and any other tag keeps the default column 1. The
		/// sender and e arguments are never read, so btnITRDetails_Click can call this with nulls.
		/// </summary>
		private void sprITRDetails_Change(object sender, ChangeEventArgs e)
		{
			short Index = 1;
			string tag = ITRDetailsTag;
			if (Operators.CompareString(tag, "Sal_89A", false) != 0)
			{
				if (Operators.CompareString(tag, "ESOP", false) != 0)
				{
					if (Operators.CompareString(tag, "LTCG_ImproveIndex", false) == 0) {
						Index = (short)3;
					}
				}
				else
				{
					Index = 2;
				}
			}
			else {
				Index = 2;
			}
			this.txtITRDetails.Text = Conversions.ToString(0);
			// With an empty sheet, lastRow is -1, so the loop is skipped and the total stays "0".
			// The checked cast to short throws OverflowException if NonEmptyRowCount - 1 does not
			// fit in a short.
			short lastRow = checked((short)(this.sprITRDetails_Sheet1.NonEmptyRowCount - 1));
			for (short idx = 0; idx <= lastRow; idx = checked((short)unchecked((int)idx + 1))) {
				// The running total goes through the text box text on each pass, not a local
				// variable. Conversion.Val returns 0 for blank cells and text that does not start
				// with a number, so such rows add nothing.
				this.txtITRDetails.Text = Conversions.ToString(Conversion.Val(this.txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITRDetails_Sheet1.Cells[(int)idx, (int)Index].Value)));
			}
			return;
		}

		/// <summary>
		/// Grows the sheet by one row when the user advances forward past the last cell, so entry
		/// can continue. Moving backward leaves the row count unchanged.
		/// </summary>
		private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext) {
				this.sprITRDetails_Sheet1.RowCount = checked(this.sprITRDetails_Sheet1.RowCount + 1);
			}
			return;
		}

		/// <summary>
		/// Applies the detail grid to the form for whichever purpose ITRDetailsTag names. Every tag
		/// first hides the group and refreshes txtITRDetails; tags other than the three handled
		/// below stop there.
		/// </summary>
		private void btnITRDetails_Click(object sender, EventArgs e)
		{
			grbITRDetails.Visible = false;
			sprITRDetails_Change(null, null);
			string tag = ITRDetailsTag;
			if (Operators.CompareString(tag, "LTCG_ImproveIndex", false) == 0)
			{
				// Each property column of sprLTCGLand, from column 4 onward, matches detail rows
				// whose column 0 equals col - 3. For example, column 4 collects rows numbered 1
				// and column 5 collects rows numbered 2. Detail column 1 feeds costBefore and
				// column 3 feeds costIndexed.
				short lastCol = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1));
				for (short col = 4; col <= lastCol; col = checked((short)unchecked((int)col + 1)))
				{
					double costBefore = 0d;
					double costIndexed = 0d;
					short lastRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
					for (short r = 0; r <= lastRow; r = checked((short)unchecked((int)r + 1)))
					{
						if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[(int)r, 0].Value, checked(col - 3), false))
						{
							costBefore += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 1].Value));
							costIndexed += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 3].Value));
						}
					}
					// Row 8 of a property column is overwritten only when both row 22 and row 23
					// of that column parse as dates. Otherwise it keeps whatever value it already
					// had.
					if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, (int)col].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, (int)col].Text))
					{
						// If the row 22 date is before 23/07/2024 and the row 23 date is on or
						// after it, row 8 gets the column 1 sum. Every other date pair gets the
						// column 3 sum. The non-short-circuit & evaluates both comparisons, and
						// Conversions.ToDate reads the constant with the current culture's date
						// format.
						if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, (int)col].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, (int)col].Text), Conversions.ToDate("23/07/2024")) >= 0)
						{
							sprLTCGLand_Sheet1.Cells[8, (int)col].Value = costBefore;
						}
						else
						{
							sprLTCGLand_Sheet1.Cells[8, (int)col].Value = costIndexed;
						}
					}
				}
				// The table is emptied and rebuilt from every detail row on each click, so earlier
				// rows are replaced rather than appended.
				dtLTCG_Improve.Clear();
				short lastDetailRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
				for (short r = 0; r <= lastDetailRow; r = checked((short)unchecked((int)r + 1)))
				{
					DataRow row = dtLTCG_Improve.NewRow();
					row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					row["AY"] = TPITRMod1.strAY;
					row["Description"] = ITRDetailsTag;
					// Col1, Col2 and Col4 are stored as numbers via Conversion.Val, while Col3
					// keeps the cell's display text.
					row["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 0].Value));
					row["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 1].Value));
					row["Col3"] = sprITRDetails_Sheet1.Cells[(int)r, 2].Text;
					row["Col4"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 3].Value));
					row["ITRType"] = "ITR-2";
					dtLTCG_Improve.Rows.Add(row);
				}
				// Runs after row 8 has been written for every column, so the land sheet's
				// dependent figures are recalculated from the new costs.
				sprLTCGLand_Change(null, null);
			}
			else
			{
				if (Operators.CompareString(tag, "ESOP", false) != 0)
				{
					if (Operators.CompareString(tag, "Sal_89A", false) != 0)
					{
						// Only Sal_89A continues past this point.
						return;
					}
					// Column 8 of every filled salary row is reset to 0 before the detail amounts
					// are added back. Without this, clicking twice would count each amount twice.
					dtSal_89A.Clear();
					short lastSalaryRow = checked((short)(sprSalary_Sheet1.NonEmptyRowCount - 1));
					for (short s = 0; s <= lastSalaryRow; s = checked((short)unchecked((int)s + 1)))
					{
						sprSalary_Sheet1.Cells[(int)s, 8].Value = 0;
					}
					short lastDetailRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
					for (short r = 0; r <= lastDetailRow; r = checked((short)unchecked((int)r + 1)))
					{
						DataRow row3 = dtSal_89A.NewRow();
						row3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row3["AY"] = TPITRMod1.strAY;
						row3["Description"] = ITRDetailsTag;
						row3["Col1"] = sprITRDetails_Sheet1.Cells[(int)r, 0].Text;
						row3["Col2"] = sprITRDetails_Sheet1.Cells[(int)r, 1].Text;
						row3["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 2].Value));
						row3["ITRType"] = "ITR-2";
						dtSal_89A.Rows.Add(row3);
					}
					// Detail column 0 holds a 1-based salary row number. For example, a detail row
					// (2, …, 5000) adds 5000 to column 8 of salary row index 1. Several detail
					// rows with the same number accumulate. A number with no matching salary row
					// is still saved in dtSal_89A but changes no salary cell.
					short lastSalRow = checked((short)(sprSalary_Sheet1.NonEmptyRowCount - 1));
					for (short s = 0; s <= lastSalRow; s = checked((short)unchecked((int)s + 1)))
					{
						short lastDetRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
						for (short r = 0; r <= lastDetRow; r = checked((short)unchecked((int)r + 1)))
						{
							double val = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 0].Value));
							if (checked(s + 1) == val)
							{
								sprSalary_Sheet1.Cells[(int)s, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[(int)s, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 2].Value));
							}
						}
					}
					// Recalculates the salary sheet now that column 8 holds the new sums.
					sprSalary_Change(null, null);
					return;
				}
				// ESOP only rebuilds dtESOP. No sheet is written back and no other Change handler
				// runs.
				dtESOP.Clear();
				short lastEsopRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
				for (short r = 0; r <= lastEsopRow; r = checked((short)unchecked((int)r + 1)))
				{
					DataRow row2 = dtESOP.NewRow();
					row2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					row2["AY"] = TPITRMod1.strAY;
					row2["Description"] = ITRDetailsTag;
					row2["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 0].Value));
					row2["Col2"] = sprITRDetails_Sheet1.Cells[(int)r, 1].Text;
					row2["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[(int)r, 2].Value));
					row2["ITRType"] = "ITR-2";
					dtESOP.Rows.Add(row2);
				}
			}
		}

		private void sprDirector_Enter(object sender, EventArgs e)
		{
			// Enlarges the grid while it has focus; the Leave handler below shrinks it again.
			TPITRMod1.MaximiseSpread(sprDirector);
		}

		private void sprDirector_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprDirector);
		}

		private void sprDirector_MouseDown(object sender, MouseEventArgs e)
		{
			// Records this grid in the shared module field when it is clicked, so code in
			// TPITRMod1 can act on the last grid clicked.
			TPITRMod1.activeSpread = sprDirector;
		}

		/// <summary>
		/// Same forward-advance row growth as the detail grid, applied to the 112A sheet.
		/// </summary>
		private void sprCG112A_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext) {
				this.sprCG112A_Sheet1.RowCount = checked(this.sprCG112A_Sheet1.RowCount + 1);
			}
			return;
		}

		/// <summary>
		/// Rebuilds the 112A totals from scratch. Columns 6 to 14 of every filled row are summed
		/// into their text boxes. Column 14 is also added to the BE total or the AE total according
		/// to the exact value in column 1. A row with any other column 1 value counts toward the
		/// balance but toward neither split.
		/// </summary>
		private void sprCG112A_Change(object sender, ChangeEventArgs e)
		{
			this.txtSaleValue112A.Text = "";
			this.txtCostAcqWithoutIndx112A.Text = "";
			this.txtAcquisitionCost112A.Text = "";
			this.txtLTCGBeforelowerB1B2112A.Text = "";
			this.txtFairMktValueCapAst112A.Text = "";
			this.txtFMV112A.Text = "";
			this.txtExpExclCnctTransfer112A.Text = "";
			this.txtDeductions112A.Text = "";
			this.txtBalance112A.Text = "";
			this.txtTot112ABef23July.Text = "";
			this.txtTot112AAft23July.Text = "";
			this.txtTot112A.Text = "";
			short lastRow = checked((short)(this.sprCG112A_Sheet1.NonEmptyRowCount - 1));
			for (short index = 0; index <= lastRow; index = checked((short)unchecked((int)index + 1))) {
				this.txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(this.txtSaleValue112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 6].Value)));
				this.txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(this.txtCostAcqWithoutIndx112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 7].Value)));
				this.txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(this.txtAcquisitionCost112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 8].Value)));
				this.txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(this.txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 9].Value)));
				this.txtFMV112A.Text = Conversions.ToString(Conversion.Val(this.txtFMV112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 10].Value)));
				this.txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(this.txtFairMktValueCapAst112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 11].Value)));
				this.txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(this.txtExpExclCnctTransfer112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 12].Value)));
				this.txtDeductions112A.Text = Conversions.ToString(Conversion.Val(this.txtDeductions112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 13].Value)));
				this.txtBalance112A.Text = Conversions.ToString(Conversion.Val(this.txtBalance112A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 14].Value)));
				if (Operators.ConditionalCompareObjectEqual(this.sprCG112A_Sheet1.Cells[(int)index, 1].Value, "BE", false)) {
					this.txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val(this.txtTot112ABef23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 14].Value)));
				}
				else if (Operators.ConditionalCompareObjectEqual(this.sprCG112A_Sheet1.Cells[(int)index, 1].Value, "AE", false)) {
					this.txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val(this.txtTot112AAft23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)index, 14].Value)));
				}
			}
			// Each total is rounded only after summing. Math.Round on a double rounds halves to
			// even, so 100.5 becomes 100 and 101.5 becomes 102.
			this.txtSaleValue112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtSaleValue112A.Text)));
			this.txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx112A.Text)));
			this.txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAcquisitionCost112A.Text)));
			this.txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtLTCGBeforelowerB1B2112A.Text)));
			this.txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFMV112A.Text)));
			this.txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFairMktValueCapAst112A.Text)));
			this.txtExpExclCnctTransfer112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtExpExclCnctTransfer112A.Text)));
			this.txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtDeductions112A.Text)));
			this.txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtBalance112A.Text)));
			this.txtTot112ABef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTot112ABef23July.Text)));
			this.txtTot112AAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTot112AAft23July.Text)));
			// The grand total adds the two already rounded splits, so it can differ from the
			// rounded balance. For example, a BE row of 100.4 and an AE row of 200.4 give 100 +
			// 200 = 300, while the balance of 300.8 rounds to 301.
			this.txtTot112A.Text = Conversions.ToString(Conversion.Val(this.txtTot112ABef23July.Text) + Conversion.Val(this.txtTot112AAft23July.Text));
			// Copies the balance, BE total and AE total into rows 53, 55 and 56 of column 4 of
			// sprLTCG.
			this.sprLTCG_Sheet1.Cells[53, 4].Value = Conversion.Val(this.txtBalance112A.Text);
			this.sprLTCG_Sheet1.Cells[55, 4].Value = Conversion.Val(this.txtTot112ABef23July.Text);
			this.sprLTCG_Sheet1.Cells[56, 4].Value = Conversion.Val(this.txtTot112AAft23July.Text);
			// While blnLoadFormITR is true, the sprLTCG recalculation is skipped, so filling grids
			// during load does not cascade on every change.
			if (!blnLoadFormITR) {
				sprLTCG_Change(null, null);
			}
			return;
		}

		private void sprCG112A_EditChange(object sender, EditorNotifyEventArgs e)
		{
			// Recalculates only the row being edited. The checked cast throws OverflowException
			// for a row index above the short range.
			Cal_Capital112A(checked((short)e.Row));
			return;
		}

		/// <summary>
		/// Mirrors sprCG112A_Change for the 115AD sheet, using the same columns and the same BE/AE
		/// split. The results go to rows 105, 107 and 108 of sprLTCG column 4.
		/// </summary>
		private void sprCG115AD_Change(object sender, ChangeEventArgs e)
		{
			this.txtSaleValue115AD.Text = "";
			this.txtCostAcqWithoutIndx115AD.Text = "";
			this.txtAcquisitionCost115AD.Text = "";
			this.txtLTCGBeforelowerB1B2115AD.Text = "";
			this.txtFairMktValueCapAst115AD.Text = "";
			this.txtFMV115AD.Text = "";
			this.txtExpExclCnctTransfer115AD.Text = "";
			this.txtDeductions115AD.Text = "";
			this.txtBalance115AD.Text = "";
			this.txtTot115AD.Text = "";
			this.txtTot115ADAft23July.Text = "";
			this.txtTot115ADBef23July.Text = "";
			short lastRow = checked((short)(this.sprCG115AD_Sheet1.NonEmptyRowCount - 1));
			for (short index = 0; index <= lastRow; index = checked((short)unchecked((int)index + 1))) {
				this.txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(this.txtSaleValue115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 6].Value)));
				this.txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(this.txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 7].Value)));
				this.txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(this.txtAcquisitionCost115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 8].Value)));
				this.txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(this.txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 9].Value)));
				this.txtFMV115AD.Text = Conversions.ToString(Conversion.Val(this.txtFMV115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 10].Value)));
				this.txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(this.txtFairMktValueCapAst115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 11].Value)));
				this.txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(this.txtExpExclCnctTransfer115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 12].Value)));
				this.txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(this.txtDeductions115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 13].Value)));
				this.txtBalance115AD.Text = Conversions.ToString(Conversion.Val(this.txtBalance115AD.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 14].Value)));
				if (Operators.ConditionalCompareObjectEqual(this.sprCG115AD_Sheet1.Cells[(int)index, 1].Value, "BE", false)) {
					this.txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val(this.txtTot115ADBef23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 14].Value)));
				}
				else if (Operators.ConditionalCompareObjectEqual(this.sprCG115AD_Sheet1.Cells[(int)index, 1].Value, "AE", false)) {
					this.txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val(this.txtTot115ADAft23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)index, 14].Value)));
				}
			}
			this.txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtSaleValue115AD.Text)));
			this.txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx115AD.Text)));
			this.txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAcquisitionCost115AD.Text)));
			this.txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtLTCGBeforelowerB1B2115AD.Text)));
			this.txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFMV115AD.Text)));
			this.txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtFairMktValueCapAst115AD.Text)));
			this.txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtExpExclCnctTransfer115AD.Text)));
			this.txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtDeductions115AD.Text)));
			this.txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtBalance115AD.Text)));
			this.txtTot115ADBef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTot115ADBef23July.Text)));
			this.txtTot115ADAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTot115ADAft23July.Text)));
			this.txtTot115AD.Text = Conversions.ToString(Conversion.Val(this.txtTot115ADBef23July.Text) + Conversion.Val(this.txtTot115ADAft23July.Text));
			// These values are already whole numbers from the rounding above, so this second
			// Math.Round leaves them unchanged.
			this.sprLTCG_Sheet1.Cells[105, 4].Value = Math.Round(Conversion.Val(this.txtBalance115AD.Text));
			this.sprLTCG_Sheet1.Cells[107, 4].Value = Math.Round(Conversion.Val(this.txtTot115ADBef23July.Text));
			this.sprLTCG_Sheet1.Cells[108, 4].Value = Math.Round(Conversion.Val(this.txtTot115ADAft23July.Text));
			// As in the 112A handler, the cascade into sprLTCG_Change is skipped while
			// blnLoadFormITR is true.
			if (!blnLoadFormITR) {
				sprLTCG_Change(null, null);
			}
			return;
		}
	}
}
