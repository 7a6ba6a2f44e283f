/*
 * Event handlers for a Windows Forms tax-return screen built on FarPoint Spread grids. Several
 * schedule grids accept a "code - description" entry in column 0 and split it into column 0 and
 * column 1, either when a combo closes or on key down and key up in the active row. Advance
 * handlers add a row when the user moves forward past the end of a sheet. The IT3 grid turns a
 * chosen section label into a rate and totals its amount columns into three text boxes. Mouse-down
 * handlers store the clicked grid in the shared TPITRMod1.activeSpread, which the insert and
 * delete menu items act on, and a deletion re-runs the matching _Change handler so totals are
 * recalculated.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR7U_25 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Splits the text in column 0 of the closed-up row at its dashes and keeps only the first
		/// two pieces, trimmed: "12 - Buildings" gives "12" in column 0 and "Buildings" in column
		/// 1, while "A - B - C" drops "C". Text without a dash is left as it is. After the split,
		/// column 0 holds no dash, so running the handler again on the same row changes nothing.
		/// </summary>
		private void sprITR2SchFAD_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			// Focus moves to column 2 whether or not a split happened, so the user skips past the
			// description cell that the split fills in.
			sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Same split and focus move as the FAD close-up handler, applied to the FAF grid.
		/// </summary>
		private void sprITR2SchFAF_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
			sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Key events carry no row, so the active row is used instead. Any dash in column 0 is
		/// split out into columns 0 and 1 in the same way as on combo close-up.
		/// </summary>
		private void sprSchITR2FAA_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string Str = "";
			if (this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				Str = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Str, "-", -1, CompareMethod.Binary)[1]);
			}

		}

		/// <summary>
		/// Repeats the KeyDown split. When KeyDown has already split the cell, column 0 no longer
		/// has a dash and this pass does nothing. It only acts if the cell still holds a dash when
		/// the key is released.
		/// </summary>
		private void sprSchITR2FAA_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string Str = "";
			if (this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				Str = this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(Str, "-", -1, CompareMethod.Binary)[0]);
				this.sprSchITR2FAA_Sheet1.Cells[this.sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(Str, "-", -1, CompareMethod.Binary)[1]);
			}

		}


		/// <summary>
		/// Key-down split of column 0 into columns 0 and 1 for the active row of the FAB grid.
		/// </summary>
		private void sprITR2SchFAB_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Key-up repeat of the FAB split. It is a no-op once the key-down handler has removed the
		/// dash.
		/// </summary>
		private void sprITR2SchFAB_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAB_Sheet1.Cells[this.sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Key-down split of column 0 into columns 0 and 1 for the active row of the FAC grid.
		/// </summary>
		private void sprITR2SchFAC_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Key-up repeat of the FAC split. It does nothing when no dash remains in column 0.
		/// </summary>
		private void sprITR2SchFAC_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAC_Sheet1.Cells[this.sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Key-down split for the FAD grid, which also has a combo close-up handler doing the same
		/// split on the event row.
		/// </summary>
		private void sprITR2SchFAD_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Key-up repeat of the FAD split, a no-op once column 0 has been split.
		/// </summary>
		private void sprITR2SchFAD_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAD_Sheet1.Cells[this.sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Key-down split for the FAF grid, matching its combo close-up handler but without moving
		/// focus.
		/// </summary>
		private void sprITR2SchFAF_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Key-up repeat of the FAF split, a no-op once column 0 has been split.
		/// </summary>
		private void sprITR2SchFAF_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAF_Sheet1.Cells[this.sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Splits column 0 into columns 0 and 1 like the FAD and FAF handlers, but leaves the
		/// active cell where it is.
		/// </summary>
		private void sprITR2SchFAG_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// This grid keeps its coded value in column 10 rather than column 0. The part before the
		/// first dash stays in column 10 and the part after it goes into column 11.
		/// </summary>
		private void sprITR2SchFAE_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text.Contains("-"))
			{
				str = this.sprITR2SchFAE_Sheet1.Cells[this.sprITR2SchFAE_Sheet1.ActiveRowIndex, 10].Text;
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAG_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprITR2SchFAG_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			string str = "";
			if (this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
			{
				str = this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[0]);
				this.sprITR2SchFAG_Sheet1.Cells[this.sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(str, "-", -1, CompareMethod.Binary)[1]);
			}
		}


		/// <summary>
		/// AdvanceNext is true only when the user moves forward, so moving backward past the start
		/// adds nothing. Each forward advance adds exactly one empty row at the end of the sheet.
		/// </summary>
		private void sprSchITR2FA2_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA2_Sheet1.RowCount += 1;
			}
		}


		/// <summary>
		/// Grows the IT3 grid by one row on a forward advance, which lets the user keep entering
		/// income lines.
		/// </summary>
		private void sprIncChargebleIT3_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprIncChargebleIT3_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// One-row growth on forward advance for the FA4 grid.
		/// </summary>
		private void sprSchITR2FA4_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA4_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// One-row growth on forward advance for the FA3 grid.
		/// </summary>
		private void sprSchITR2FA3_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA3_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// Rebuilds the totals from scratch: the three boxes are cleared, and then every row up to
		/// NonEmptyRowCount - 1 is added in. The delete-row menu also calls this handler with null
		/// sender and args, and neither is used here.
		/// </summary>
		private void sprIncChargebleIT3_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtSchdSITotal.Text = "";
			this.txtSITAXTotal.Text = "";
			this.txtSplRateTax.Text = "";
			int lResult = 0;
			int lCount = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
			// Example: column 2 values 1000 and 500 with column 3 texts "150" and "75" leave
			// txtSchdSITotal at "1500" and txtSITAXTotal at "225". Val turns blank or non-numeric
			// text into 0, so blank rows inside the range add nothing.
			for (lResult = 0; lResult <= lCount; lResult++)
			{
				// The running total is read back out of the text box with Val on each pass, so the
				// box itself is the accumulator. Column 2 is summed through its cell Value, while
				// column 3 is read from its display text.
				this.txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[lResult, 2].Value));
				this.txtSITAXTotal.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text) + Conversion.Val(this.sprIncChargebleIT3_Sheet1.Cells[lResult, 3].Text));
			}
			// The special-rate tax box receives the same figure as the tax total, passed through
			// Val, so a total of "225" also shows as "225" here.
			this.txtSplRateTax.Text = Conversions.ToString(Conversion.Val(this.txtSITAXTotal.Text));
		}

		/// <summary>
		/// Reacts only to a non-empty selection in column 0. The right side of the comparison
		/// reduces to an empty string.
		/// </summary>
		private void sprIncChargebleIT3_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			short dnp = 0;
			if (((sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text ?? "") != (string.Empty ?? "")) && e.Column == 0)
			{

				string selectedRadioButtonName = this.sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
				// Labels are matched exactly, including case, spacing and punctuation, so each
				// case must equal the combo item text character for character. Unmatched text
				// leaves dnp at 0.
				switch (selectedRadioButtonName ?? "")
				{
					case "111A (STCG On shares where STT paid)":
						dnp = 15;
						break;
					case "115AD (STCG For FIIs On securities where STT Not paid)":
						dnp = 30;
						break;
					case "112 proviso (LTCG On listed securities/ units without indexation)":
						dnp = 10;
						break;
					case "112(1)(c)(iii)(LTCG On unlisted securities In Case Of non-residents)":
						dnp = 10;
						break;
					case "115AC (LTCG For non-resident On bonds/GDR)":
						dnp = 10;
						break;
					case "115ACA (LTCG For an employee Of specified company On GDR)":
						dnp = 10;
						break;
					case "115AD (LTCG For FIIs On securities)":
						dnp = 10;
						break;
					case "115E(b) - Income by way Of Long term capital gains":
						dnp = 10;
						break;
					case "112 (LTCG On others)":
						dnp = 20;
						break;
					case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
						dnp = 30;
						break;
					case "115AC(1)(c) -LTCG arising from the transfer Of bonds Or GDR purchased In foreign currency - non-resident":
						dnp = 10;
						break;
				}
				// The percentage is written to column 1 as a fraction. For example, 15 is written
				// as "0.15", 30 as "0.3", and an unmatched label as "0".
				this.sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString((dnp) / (double)100);


			}
		}

		/// <summary>
		/// Records the IT3 grid as the target for the shared insert and delete row menu items. The
		/// menu acts on whichever grid was last pressed with the mouse.
		/// </summary>
		private void sprIncChargebleIT3_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprIncChargebleIT3;
		}


		/// <summary>
		/// Sets IE3 as the grid the row menu items will act on.
		/// </summary>
		private void sprSchduleIE3_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchduleIE3;
		}

		/// <summary>
		/// Sets IE4 as the grid the row menu items will act on.
		/// </summary>
		private void sprSchduleIE4_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchduleIE4;
		}

		/// <summary>
		/// Toggles the tenant group box. When shown, it is placed at (11, 56), sized 428 by 155 and
		/// brought to the front so it overlays the controls beneath it. Hiding it only clears
		/// Visible.
		/// </summary>
		private void btnTenantDetails_Click(System.Object sender, System.EventArgs e)
		{
			if (this.grbTenant.Visible == false)
			{
				this.grbTenant.Visible = true;
				this.grbTenant.Location = new Point(11, 56);
				this.grbTenant.BringToFront();
				this.grbTenant.Size = new Size(428, 155);
			}
			else
			{
				this.grbTenant.Visible = false;
			}
		}

		/// <summary>
		/// Inserts into whatever grid a mouse-down handler last stored in activeSpread.
		/// </summary>
		private void mnuInsertRow_Click(System.Object sender, System.EventArgs e)
		{
			TPITRMod1.InsertRows(TPITRMod1.activeSpread);
		}

		/// <summary>
		/// Deletion is skipped entirely for sprHouseProperty. For other grids, the row is removed
		/// first and then the control Name is matched to choose a _Change handler to recompute
		/// dependent totals. Handlers are called with null sender and args. Names are compared
		/// ordinally and case-sensitively, and a grid whose Name is not listed has its row deleted
		/// with no recalculation.
		/// </summary>
		private void mnuDeleteRow_Click(System.Object sender, System.EventArgs e)
		{
			if ((TPITRMod1.activeSpread.Name ?? "") != "sprHouseProperty")
			{
				TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
				if ((TPITRMod1.activeSpread.Name ?? "") == "sprITRDetails")
				{
					this.sprITRDetails_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprAmtAccumulatedDetail")
				{
					this.sprAmtAccumulatedDetail_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprSchKPartB")
				{
					this.sprSchKPartB_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprSchKPartc")
				{
					// This branch matches the Name "sprSchKPartc" with a lowercase c, while the
					// handler it calls is sprSchKPartC_Change.
					this.sprSchKPartC_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprSchKPartD")
				{
					this.sprSchKPartD_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprSchKPartE")
				{
					this.sprSchKPartE_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprIncChargebleIT3")
				{
					// Re-runs the IT3 totals loop above so the three total boxes drop the deleted
					// row's amounts.
					this.sprIncChargebleIT3_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprAdvanceTax")
				{
					this.sprAdvanceTax_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprTDS16A")
				{
					this.sprTDS16A_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprTDS26QB")
				{
					this.sprTDS26QB_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprTCS")
				{
					this.sprTCS_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprITR2SchdTR")
				{
					this.sprITR2SchdTR_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprOSOther")
				{
					this.sprOSOther_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprExmpIncomeUS1021")
				{
					this.sprExmpIncomeUS1021_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprExmptIncomeUS1023C")
				{
					this.sprExmptIncomeUS1023C_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprSchjA2")
				{
					this.sprSchjA2_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprschJB")
				{
					this.sprschJB_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprVDA")
				{
					this.sprVDA_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprSchIA")
				{
					this.sprSchIA_Change(null, null);
				}
				else if ((TPITRMod1.activeSpread.Name ?? "") == "sprSchDA")
				{
					this.sprSchDA_Change(null, null);
				}
			}
		}
	}
}
