/*
 * Event handlers for the frmITR5_26 return form that keep calculated figures in step with what the
 * user enters in grids and text boxes. Most grid handlers walk rows 0 to NonEmptyRowCount - 1 and
 * rebuild a total text box from one column; some also write derived values back into cells or into
 * another grid. Advance handlers add a row when the user moves on from the last one. Text-box
 * handlers recompute chains of amounts, often clamping negatives to zero, and boxes such as
 * txtTaxesPaid, txtNetAgriIncome and txtTotalVDACG are written by one handler and read by others,
 * so the order in which they run decides which figures are current. MouseDown and MouseMove
 * handlers record the grid under the pointer in the shared TPITRMod1.activeSpread field, and a few
 * handlers enable, disable or recolour controls based on combo text.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
		private void cboNewTaxRegimeAY2122_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Only "Yes" clears both opt radio buttons; any other choice leaves them as they were.
			if (Operators.CompareString(this.cboNewTaxRegimeAY2122.Text, "Yes", false) == 0)
			{
				this.rdoNotOpt.Checked = false;
				this.rdoOptNow.Checked = false;
			}
		}

		private void sprVDA_Advance(object sender, AdvanceEventArgs e)
		{
			// Only a forward advance adds a row.
			if (e.AdvanceNext)
			{
				// Unlike the other Advance handlers, which grow RowCount at the end, this inserts
				// one row at the index just after the last non-empty row.
				this.sprVDA_Sheet1.AddRows(this.sprVDA_Sheet1.NonEmptyRowCount, 1);
			}
		}

		private void sprVDA_Change(object sender, ChangeEventArgs e)
		{
			// Clearing both totals first makes the loop rebuild them from the rows instead of
			// adding onto the previous sums.
			this.txtTotalVDABP.Text = "";
			this.txtTotalVDACG.Text = "";
			int num = this.sprVDA_Sheet1.NonEmptyRowCount - 1;
			int i = 0;
			while (i <= num)
			{
				// Column 5 is column 4 minus column 3; for example 150 and 100 give 50, while 80
				// and 100 give -20, which the next check clamps to 0.
				this.sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(this.sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(this.sprVDA_Sheet1.Cells[i, 3].Value);
				if (Conversion.Val(this.sprVDA_Sheet1.Cells[i, 5].Value) < 0.0)
				{
					this.sprVDA_Sheet1.Cells[i, 5].Value = 0;
				}
				// The row's column 2 text decides the bucket: business income rows feed
				// txtTotalVDABP, capital gain rows feed txtTotalVDACG, and rows with any other
				// text are computed but left out of both totals.
				if (Operators.CompareString(this.sprVDA_Sheet1.Cells[i, 2].Text, "BI : Business Income", false) == 0)
				{
					this.txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDABP.Text) + Conversion.Val(this.sprVDA_Sheet1.Cells[i, 5].Value));
				}
				else if (Operators.CompareString(this.sprVDA_Sheet1.Cells[i, 2].Text, "CG : Capital Gain", false) == 0)
				{
					this.txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text) + Conversion.Val(this.sprVDA_Sheet1.Cells[i, 5].Value));
				}
				i++;
			}
			// The business income total is pushed into row 9, column 5 of the sprSchBP grid, so
			// that cell is overwritten on every VDA change.
			this.sprSchBP_Sheet1.Cells[9, 5].Value = Conversion.Val(this.txtTotalVDABP.Text);
		}

		private void txtTotalCG_TextChanged(object sender, EventArgs e)
		{
			// txtCGC3 is the sum of txtTotalCG and txtCGC2, recomputed whenever txtTotalCG
			// changes.
			this.txtCGC3.Text = Conversions.ToString(Conversion.Val(this.txtTotalCG.Text) + Conversion.Val(this.txtCGC2.Text));
		}

		private void txtCGC2_TextChanged(object sender, EventArgs e)
		{
			// Whatever is typed into txtCGC2 is replaced by the VDA capital gain total.
			this.txtCGC2.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
		}

		private void txtVDACG_TextChanged(object sender, EventArgs e)
		{
			// Like txtCGC2, this box is overwritten with the VDA capital gain total each time its
			// text changes.
			this.txtVDACG.Text = Conversions.ToString(Conversion.Val(this.txtTotalVDACG.Text));
		}

		private void sprTCS_EditChange(object sender, EditorNotifyEventArgs e)
		{
			// Only rows whose column 0 text equals "S-self" exactly get column 10 set to column 5
			// minus column 7; the result is not clamped and may be negative.
			if (Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "S-self", false) == 0)
			{
				this.sprTCS_Sheet1.Cells[e.Row, 10].Value = Conversion.Val(this.sprTCS_Sheet1.Cells[e.Row, 5].Value) - Conversion.Val(this.sprTCS_Sheet1.Cells[e.Row, 7].Value);
			}
		}

		private void sprTCS_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprTCS);
		}

		private void sprTCS_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprTCS);
		}

		private void sprTDS26QB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
		}

		private void sprTDS16A_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
		}

		private void sprTCS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			// The three branches compare column 0 against exact strings; the first two return
			// early, so cells outside the ones they grey keep whatever back color they already
			// had.
			if (Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other Person", false) == 0)
			{
				this.sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
				this.sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
				this.sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
				return;
			}
			if (Operators.CompareString(this.sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", false) == 0)
			{
				this.sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
				this.sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
				return;
			}
			// Any other choice resets columns 1 to 9 of the row to transparent, undoing greying
			// from an earlier choice.
			this.sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
			this.sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
			this.sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
			this.sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
			this.sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
			this.sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
			this.sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
			this.sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
			this.sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
		}

		private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// RowCount grows by one at the bottom of the sheet, whichever row the user was on.
				SheetView sheetView = this.sprCGDeduction54D_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprCGDeduction54EC_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprVDA_MouseDown(object sender, MouseEventArgs e)
		{
			// Records this grid in the shared activeSpread field when the user clicks it.
			TPITRMod1.activeSpread = this.sprVDA;
		}

		private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprCGDeduction54G_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprTPSAPaymentDetails_EditChange(object sender, EditorNotifyEventArgs e)
		{
			this.txtTaxesPaid.Text = "";
			// The bounds are held in short, so the loop is meant for sheets with far fewer than
			// 32,768 rows; with no non-empty rows num is -1 and the loop does not run.
			short num = (short)(this.sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1);
			short num2 = 0;
			while ((int)num2 <= (int)num)
			{
				// Column 4 of every row up to the last non-empty one is added into txtTaxesPaid.
				this.txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtTaxesPaid.Text) + Conversion.Val(this.sprTPSAPaymentDetails_Sheet1.Cells[(int)num2, 4].Value));
				num2 = (short)unchecked((int)num2 + 1);
			}
			// Net tax payable is total additional tax minus taxes paid, with no clamp, so
			// overpayment shows as a negative figure.
			this.txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtTotalAdditionalTax.Text) - Conversion.Val(this.txtTaxesPaid.Text));
		}

		private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
		{
			// Each step reads the box written by the step before, and Math.Round rounds halves to
			// even; for 100000 the tax is 18000, surcharge 2160, cess round((2160 + 18000) * 0.04)
			// = 806, and the total 20966.
			this.txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18));
			this.txtSurcharge12Perc.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtAdditionalIncTax18PercAbove.Text) * 0.12));
			this.txtHealthEducationCess.Text = Conversions.ToString(Math.Round(Conversion.Val((Conversion.Val(this.txtSurcharge12Perc.Text) + Conversion.Val(this.txtAdditionalIncTax18PercAbove.Text)) * 0.04)));
			this.txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(this.txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(this.txtSurcharge12Perc.Text) + Conversion.Val(this.txtHealthEducationCess.Text));
			// Uses the current txtTaxesPaid, which sprTPSAPaymentDetails_EditChange rebuilds from
			// the payment grid.
			this.txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtTotalAdditionalTax.Text) - Conversion.Val(this.txtTaxesPaid.Text));
		}

		private void sprTPSAPaymentDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprTPSAPaymentDetails_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprManagingCompany_Change(object sender, ChangeEventArgs e)
		{
			// The total restarts at 0 and then accumulates column 4 of each row.
			this.txtTotalRenumeration2.Text = Conversions.ToString(0);
			int num = this.sprManagingCompany_Sheet1.NonEmptyRowCount - 1;
			int i = 0;
			while (i <= num)
			{
				this.txtTotalRenumeration2.Text = Conversions.ToString(Conversion.Val(this.txtTotalRenumeration2.Text) + Conversion.Val(this.sprManagingCompany_Sheet1.Cells[i, 4].Value));
				i++;
			}
		}

		private void txtVerificationPAN_TextChanged(object sender, EventArgs e)
		{
		}

		private void chksec160_CheckedChanged(object sender, EventArgs e)
		{
			// Unchecking clears column 1 in rows 0 to 2 and 4 to 7; row 3 is left untouched, and
			// checking the box changes nothing.
			if (!this.chksec160.Checked)
			{
				this.sprSec160_Sheet1.Cells[0, 1].Text = "";
				this.sprSec160_Sheet1.Cells[1, 1].Text = "";
				this.sprSec160_Sheet1.Cells[2, 1].Text = "";
				this.sprSec160_Sheet1.Cells[4, 1].Text = "";
				this.sprSec160_Sheet1.Cells[5, 1].Text = "";
				this.sprSec160_Sheet1.Cells[6, 1].Text = "";
				this.sprSec160_Sheet1.Cells[7, 1].Text = "";
			}
		}

		private void sprPartnerInFirm_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprPartnerInFirm_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprPartnerInFirm_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprPartnerInFirm;
		}

		private void sprOSPTI_Change(object sender, ChangeEventArgs e)
		{
			this.txtOS_SI_PassIncome.Text = Conversions.ToString(0);
			// Rebuilds the pass-through income total from column 1 of each row.
			short num = (short)(this.sprOSPTI_Sheet1.NonEmptyRowCount - 1);
			short num2 = 0;
			while ((int)num2 <= (int)num)
			{
				this.txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(this.sprOSPTI_Sheet1.Cells[(int)num2, 1].Value));
				num2 = (short)unchecked((int)num2 + 1);
			}
		}

		private void sprOSPTI_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprOSPTI_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprOSPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprOSPTI;
		}

		private void sprSch80IAC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSch80IAC;
		}

		private void sprSch80IAC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprSch80IAC_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprSch80LA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprsch80LA;
		}

		private void sprsch80LA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprsch80LA_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80GGC;
		}

		private void spr80GGC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.spr80GGC_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void spr80GGC_Change(object sender, ChangeEventArgs e)
		{
			this.txt80GGCCash.Text = Conversions.ToString(0);
			this.txt80GGCOther.Text = Conversions.ToString(0);
			this.txt80GGCTotal.Text = Conversions.ToString(0);
			this.txt80GGCeligibleamt.Text = Conversions.ToString(0);
			short num = (short)(this.spr80GGC_Sheet1.NonEmptyRowCount - 1);
			short num2 = 0;
			while ((int)num2 <= (int)num)
			{
				// Column 3 is set per row to column 1 plus column 2 using late-bound object
				// addition, and the running totals then read that freshly written value.
				this.spr80GGC_Sheet1.Cells[(int)num2, 3].Value = Operators.AddObject(this.spr80GGC_Sheet1.Cells[(int)num2, 1].Value, this.spr80GGC_Sheet1.Cells[(int)num2, 2].Value);
				this.txt80GGCCash.Text = Conversions.ToString(Conversion.Val(this.txt80GGCCash.Text) + Conversion.Val(this.spr80GGC_Sheet1.Cells[(int)num2, 1].Value));
				this.txt80GGCOther.Text = Conversions.ToString(Conversion.Val(this.txt80GGCOther.Text) + Conversion.Val(this.spr80GGC_Sheet1.Cells[(int)num2, 2].Value));
				this.txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(this.txt80GGCTotal.Text) + Conversion.Val(this.spr80GGC_Sheet1.Cells[(int)num2, 3].Value));
				// The eligible amount is summed from column 4 as entered; this handler does not
				// compute it.
				this.txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(this.txt80GGCeligibleamt.Text) + Conversion.Val(this.spr80GGC_Sheet1.Cells[(int)num2, 4].Value));
				num2 = (short)unchecked((int)num2 + 1);
			}
		}

		private void sprsch80LA_Change(object sender, ChangeEventArgs e)
		{
			this.txtsch80LATotal.Text = "";
			short num = (short)(this.sprsch80LA_Sheet1.NonEmptyRowCount - 1);
			short num2 = 0;
			while ((int)num2 <= (int)num)
			{
				// Column 7 holds the amount summed into the 80LA total.
				this.txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(this.txtsch80LATotal.Text) + Conversion.Val(this.sprsch80LA_Sheet1.Cells[(int)num2, 7].Value));
				num2 = (short)unchecked((int)num2 + 1);
			}
		}

		private void spr115TDPaymentDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.spr115TDPaymentDetails_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void spr115TDPaymentDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr115TDPaymentDetails;
		}

		private void spr115TDPaymentDetails_Change(object sender, ChangeEventArgs e)
		{
			this.txt115TD_11.Text = "";
			short num = (short)(this.spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1);
			short num2 = 0;
			while ((int)num2 <= (int)num)
			{
				// Sums column 4 of the payment rows into txt115TD_11, which txt115TD_1_TextChanged
				// subtracts from the tax due.
				this.txt115TD_11.Text = Conversions.ToString(Conversion.Val(this.txt115TD_11.Text) + Conversion.Val(this.spr115TDPaymentDetails_Sheet1.Cells[(int)num2, 4].Value));
				num2 = (short)unchecked((int)num2 + 1);
			}
		}

		private void txt115TD_1_TextChanged(object sender, EventArgs e)
		{
			// Amounts cascade through the numbered boxes: 3 = 1 + 2, 4iv = 4i + 4ii + 4iii, 6 = 3
			// - 4iv - 5, 10 = 7 + 8, and 12 = 10 - 11, floored at 0.
			this.txt115TD_3.Text = Conversions.ToString(Conversion.Val(this.txt115TD_1.Text) + Conversion.Val(this.txt115TD_2.Text));
			this.txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(this.txt115TD_4i.Text) + Conversion.Val(this.txt115TD_4ii.Text) + Conversion.Val(this.txt115TD_4iii.Text));
			this.txt115TD_6.Text = Conversions.ToString(Conversion.Val(this.txt115TD_3.Text) - Conversion.Val(this.txt115TD_4iv.Text) - Conversion.Val(this.txt115TD_5.Text));
			this.txt115TD_10.Text = Conversions.ToString(Conversion.Val(this.txt115TD_7.Text) + Conversion.Val(this.txt115TD_8.Text));
			this.txt115TD_12.Text = Conversions.ToString(Conversion.Val(this.txt115TD_10.Text) - Conversion.Val(this.txt115TD_11.Text));
			if (Conversion.Val(this.txt115TD_12.Text) < 0.0)
			{
				this.txt115TD_12.Text = Conversions.ToString(0);
			}
			// The clamped item 12 is copied into txtNetTaxpay115TD, whose own handler splits it
			// into payable and refund.
			this.txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(this.txt115TD_12.Text));
		}

		private void sprschGST_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// The row is added to sprGST_Sheet1.
				SheetView sheetView = this.sprGST_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void txtOS562XII_TextChanged(object sender, EventArgs e)
		{
			// Passes null for both arguments to rerun the other-sources calculation.
			this.sprOSOther_Change(null, null);
		}

		private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Only "Yes" sets the shared flag; choosing another value afterwards does not reset
			// it.
			if (Operators.CompareString(this.cboSec44ABabYesNo.Text, "Yes", false) == 0)
			{
				TPITRMod1.strTaxAudit44AB = "Yes";
			}
		}

		private void txtNetTaxpay115TD_TextChanged(object sender, EventArgs e)
		{
			// Payable and refund are mirror differences each floored at 0, so at most one is
			// non-zero; with 500 due and 200 refund, payable is 300 and refund 0.
			this.txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(this.txtNetTaxpay115TD.Text) - Conversion.Val(this.txtRefund.Text));
			if (Conversion.Val(this.txtTaxPay115TD.Text) < 0.0)
			{
				this.txtTaxPay115TD.Text = Conversions.ToString(0);
			}
			this.txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(this.txtRefund.Text) - Conversion.Val(this.txtNetTaxpay115TD.Text));
			if (Conversion.Val(this.txtNetRefund115TD.Text) < 0.0)
			{
				this.txtNetRefund115TD.Text = Conversions.ToString(0);
			}
		}

		private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
		{
			// IIf evaluates both branches and returns an object; negatives become 0 in
			// txtAgriIncome while txtNetAgriIncome keeps its own value.
			this.txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtNetAgriIncome.Text) < 0.0, 0, Conversion.Val(this.txtNetAgriIncome.Text)));
		}

		private void sprEmtDTAA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprEmtDTAA_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprEmtDTAA_EditChange(object sender, EditorNotifyEventArgs e)
		{
			this.txtExemptDTAA.Text = Conversions.ToString(0);
			short num = (short)(this.sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
			short num2 = 0;
			while ((int)num2 <= (int)num)
			{
				// The DTAA exempt total is the sum of column 0 across the rows.
				this.txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(this.txtExemptDTAA.Text) + Conversion.Val(this.sprEmtDTAA_Sheet1.Cells[(int)num2, 0].Value));
				num2 = (short)unchecked((int)num2 + 1);
			}
		}

		private void sprHPInterest_Change(object sender, ChangeEventArgs e)
		{
			this.txttotHPInt.Text = "";
			short num = (short)(this.sprHPInterest_Sheet1.NonEmptyRowCount - 1);
			short num2 = 0;
			while ((int)num2 <= (int)num)
			{
				// House property interest is totalled from column 7.
				this.txttotHPInt.Text = Conversions.ToString(Conversion.Val(this.txttotHPInt.Text) + Conversion.Val(this.sprHPInterest_Sheet1.Cells[(int)num2, 7].Value));
				num2 = (short)unchecked((int)num2 + 1);
			}
		}

		private void sprHPInterest_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				SheetView sheetView = this.sprHPInterest_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}

		private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprHPInterest;
		}

		private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			// The link reruns the capital-gain set-off calculation by calling its Change handler
			// with null arguments.
			this.sprCGSetOffLOsses_Change(null, null);
		}

		private void LinkRefBFLA_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			// Likewise reruns the current-year set-off calculation.
			this.sprCurrYearSetoff_Change(null, null);
		}

		private void cboSec115UB_SelectedIndexChanged(object sender, EventArgs e)
		{
		}

		private void cboSubStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			// The panel is disabled first and re-enabled only when the condition holds, so every
			// other selection leaves it disabled.
			this.PnlTaxRegime.Enabled = false;
			// Because | binds tighter than &&, this reads as not cooperative and (AOP/BOI or
			// artificial juridical person); the AOP/BOI test is on upper-cased text, the other is
			// case-sensitive on the raw text.
			if (!Strings.UCase(this.cboSubStatus.Text).Contains("COOPERATIVE") && Strings.UCase(this.cboStatus.Text).Contains("AOP/BOI") | this.cboStatus.Text.Contains("Artificial juridical person"))
			{
				this.PnlTaxRegime.Enabled = true;
			}
		}

		private void sprLTCG_CellClick(object sender, CellClickEventArgs e)
		{
		}

		private void sprSTCG_CellClick(object sender, CellClickEventArgs e)
		{
		}

		private void ChkEdit_CheckedChanged(object sender, EventArgs e)
		{
			// The checkbox overrides the panel state directly, whatever cboSubStatus decided.
			if (this.ChkEdit.Checked)
			{
				this.PnlTaxRegime.Enabled = true;
				return;
			}
			this.PnlTaxRegime.Enabled = false;
		}

		private void TabPage19_Click(object sender, EventArgs e)
		{
		}

		private void TabPage3_Click(object sender, EventArgs e)
		{
		}

		private void sprPTI_MouseMove(object sender, MouseEventArgs e)
		{
			// Unlike the other grids, this one records itself on mouse movement rather than on a
			// click.
			TPITRMod1.activeSpread = this.sprPTI;
		}

		private void sprOtherExemptDetails_EditChange(object sender, EditorNotifyEventArgs e)
		{
			this.txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtNetAgriIncome.Text) < 0.0, 0, Conversion.Val(this.txtNetAgriIncome.Text)));
			// The exempt income total adds txtNetAgriIncome itself, not the clamped copy in
			// txtAgriIncome.
			this.txtISchEITotal.Text = Conversions.ToString(Conversion.Val(this.txtInterestExmptIncome.Text) + Conversion.Val(this.txtOtherExemptIncome.Text) + Conversion.Val(this.txtExemptDTAA.Text) + Conversion.Val(this.txtExemptPass.Text) + Conversion.Val(this.txtNetAgriIncome.Text));
		}

		private void txtExpenditureIncome_TextChanged(object sender, EventArgs e)
		{
			// Net agricultural income is gross minus expenditure minus unabsorbed plus the Rule 7
			// figure; for 1000, 300, 100 and 50 it is 650, and a negative result is floored at 0.
			this.txtNetAgriIncome.Text = Conversions.ToString(Conversion.Val(this.txtGrossAgri.Text) - Conversion.Val(this.txtExpenditureIncome.Text) - Conversion.Val(this.txtUnabsorbedAgriIncome.Text) + Conversion.Val(this.txtNetAgriIncRelateToRule7.Text));
			if (Conversion.Val(this.txtNetAgriIncome.Text) < 0.0)
			{
				this.txtNetAgriIncome.Text = Conversions.ToString(0);
			}
		}
	}
}
