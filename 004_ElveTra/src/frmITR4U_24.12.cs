/*
 * Partial form code that keeps the ITR-4 entry screen's derived figures current as the user types.
 * TextChanged and Change handlers read text boxes and spread cells through Conversion.Val, so
 * blank or non-numeric text counts as 0, and they write totals back as text. Spread Advance
 * handlers add a row when the user moves forward past the end. Enter, Leave and MouseDown handlers
 * pass a spread to TPITRMod1 helpers or record it in TPITRMod1.activeSpread. The updated-return
 * (ITRU) chain runs from aggregate liability to the additional tax, then the net payable, then the
 * tax still due after section 140B payments.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR4U_24 : Form
	{
		/// <summary>
		/// Other-sources income after deductions, rewritten by txtDed57iia_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtOtherIncom { get; set; }
		/// <summary>
		/// Read by cboITRUAssyr_SelectedIndexChanged to seed txtITRUTotIncPartBTI.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalIncome { get; set; }
		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction { get; set; }

		/// <summary>
		/// Passes the exempt-income spread to TPITRMod1.MinimisedSprad when focus leaves it; no
		/// matching Enter handler for this spread appears here.
		/// </summary>
		private void sprExemptIncome_Leave(Object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.sprExemptIncome);
		}

		/// <summary>
		/// The deduction spread is passed to MaximiseSpread on Enter and to MinimisedSprad on
		/// Leave, as spr80DD, spr80U and spr80GGC are below.
		/// </summary>
		private void sprDeduction_Enter(Object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.sprDeduction);
		}

		private void sprDeduction_Leave(Object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.sprDeduction);
		}

		/// <summary>
		/// Sums the four cash donation boxes into the 80G cash total, e.g. 1000 + 500 + 0 + 250
		/// gives "1750"; blank boxes add 0.
		/// </summary>
		private void txtCashDonationA_TextChanged(Object sender, EventArgs e)
		{
			this.txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(this.txtCashDonationA.Text) + Conversion.Val(this.txtCashDonationB.Text) + Conversion.Val(this.txtCashDonationC.Text) + Conversion.Val(this.txtCashDonationd.Text));
		}

		/// <summary>
		/// Same four-box sum for non-cash donations into the 80G other total.
		/// </summary>
		private void txtOthDonationA_TextChanged(Object sender, EventArgs e)
		{
			this.txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(this.txtOthDonationA.Text) + Conversion.Val(this.txtOthDonationB.Text) + Conversion.Val(this.txtOthDonationC.Text) + Conversion.Val(this.txtOthDonationD.Text));
		}

		/// <summary>
		/// Rebuilds other-sources income from scratch: sums column 2 of every row of sprOS below
		/// NonEmptyRowCount, then subtracts the 57(iia) deduction and the 89A relief. For example,
		/// rows of 3000 and 2000 with a deduction of 1000 and relief of 500 give 3500.
		/// </summary>
		private void txtDed57iia_TextChanged(Object sender, EventArgs e)
		{
			this.txtOtherIncom.Text = Conversions.ToString(0);
			double xTotal = 0.0;
			var loopTo = this.sprOS_Sheet1.NonEmptyRowCount - 1;
			// The row counter is a short, so the loop relies on the sheet staying well below 32767
			// used rows.
			for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
				xTotal = xTotal + Conversion.Val(this.sprOS_Sheet1.Cells[(int)i, 2].Value);
			this.txtOtherIncom.Text = Conversions.ToString(xTotal - Conversion.Val(this.txtDed57iia.Text) - Conversion.Val(this.txtIncreliefus89AOS.Text));
		}

		/// <summary>
		/// When the Advance event reports forward movement, the sheet gets one more row so entry
		/// can continue; checked makes an int overflow of RowCount throw instead of wrapping.
		/// </summary>
		private void sprSalAllowance_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argsheet = this.sprSalAllowance_Sheet1;
				FarPoint.Win.Spread.SheetView sheet = argsheet;
				sheet.RowCount = checked(sheet.RowCount + 1);
			}
		}

		private void LinkLabel1_LinkClicked(Object sender, LinkLabelLinkClickedEventArgs e)
		{
		}

		private void sprSal89A_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argsheet = this.sprSal89A_Sheet1;
				FarPoint.Win.Spread.SheetView sheet = argsheet;
				sheet.RowCount = checked(sheet.RowCount + 1);
			}
		}

		/// <summary>
		/// Recomputes the 89A notified-salary total by adding column 1 of each used row. The
		/// running total lives in the text box itself and is re-parsed on every pass, so it starts
		/// from "0".
		/// </summary>
		private void sprSal89A_Change(Object sender, ChangeEventArgs e)
		{
			this.txtSalNotified89A.Text = Conversions.ToString(0);
			var loopTo = this.sprSal89A_Sheet1.NonEmptyRowCount - 1;
			for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
				this.txtSalNotified89A.Text = Conversions.ToString(Conversion.Val(this.txtSalNotified89A.Text) + Conversion.Val(this.sprSal89A_Sheet1.Cells[(int)i, 1].Value));
		}

		private void Button1_Click(Object sender, EventArgs e)
		{
		}

		private void cboNewTaxRegime_SelectedIndexChanged(Object sender, EventArgs e)
		{
		}

		private void cboOutNewTax_SelectedIndexChanged(Object sender, EventArgs e)
		{
		}

		private void sprGST_AnnotationModeEnding(Object sender, AnnotationModeEventArgs e)
		{
		}

		/// <summary>
		/// Unlocks the two regime combos only when the user answers Yes in TPITRMod1.ShowDialogMSG;
		/// any other answer leaves their Enabled state unchanged.
		/// </summary>
		private void piclocknewregime_Click(Object sender, EventArgs e)
		{
			if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
			{
				this.cboNewTaxRegime.Enabled = true;
				this.cboOutNewTax.Enabled = true;
			}
		}

		private void spr80DD_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argsheet = this.spr80DD_Sheet1;
				FarPoint.Win.Spread.SheetView sheet = argsheet;
				sheet.RowCount = checked(sheet.RowCount + 1);
			}
		}

		private void spr80DD_Enter(Object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.spr80DD);
		}

		private void spr80DD_Leave(Object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.spr80DD);
		}

		private void spr80DD_MouseDown(Object sender, MouseEventArgs e)
		{
			// Records this spread as TPITRMod1.activeSpread so code elsewhere knows which grid was
			// last clicked; every MouseDown handler below follows the same pattern.
			TPITRMod1.activeSpread = this.spr80DD;
		}

		private void spr80U_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argsheet = this.spr80U_Sheet1;
				FarPoint.Win.Spread.SheetView sheet = argsheet;
				sheet.RowCount = checked(sheet.RowCount + 1);
			}
		}

		private void spr80U_Enter(Object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.spr80U);
		}

		private void spr80U_Leave(Object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.spr80U);
		}

		private void spr80U_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80U;
		}

		private void spr80GGC_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argsheet = this.spr80GGC_Sheet1;
				FarPoint.Win.Spread.SheetView sheet = argsheet;
				sheet.RowCount = checked(sheet.RowCount + 1);
			}
		}

		private void spr80GGC_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80GGC;
		}

		private void spr80GGC_Leave(Object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.spr80GGC);
		}

		private void spr80GGC_Enter(Object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.spr80GGC);
		}

		/// <summary>
		/// All four 80GGC totals are reset before the loop so re-running on each cell change does
		/// not double count.
		/// </summary>
		private void spr80GGC_Change(Object sender, ChangeEventArgs e)
		{
			this.txt80GGCCash.Text = Conversions.ToString(0);
			this.txt80GGCOther.Text = Conversions.ToString(0);
			this.txt80GGCTotal.Text = Conversions.ToString(0);
			this.txt80GGCeligibleamt.Text = Conversions.ToString(0);
			var loopTo = this.spr80GGC_Sheet1.NonEmptyRowCount - 1;
			for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
			{
				// Column 3 of each row is set to column 1 plus column 2 via Operators.AddObject.
				// That value is then summed into txt80GGCTotal in the same pass, so the row total
				// is written before it is read.
				this.spr80GGC_Sheet1.Cells[(int)i, 3].Value = Operators.AddObject(this.spr80GGC_Sheet1.Cells[(int)i, 1].Value, this.spr80GGC_Sheet1.Cells[(int)i, 2].Value);
				this.txt80GGCCash.Text = Conversions.ToString(Conversion.Val(this.txt80GGCCash.Text) + Conversion.Val(this.spr80GGC_Sheet1.Cells[(int)i, 1].Value));
				this.txt80GGCOther.Text = Conversions.ToString(Conversion.Val(this.txt80GGCOther.Text) + Conversion.Val(this.spr80GGC_Sheet1.Cells[(int)i, 2].Value));
				this.txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(this.txt80GGCTotal.Text) + Conversion.Val(this.spr80GGC_Sheet1.Cells[(int)i, 3].Value));
				// Column 4, the eligible amount, is summed as entered and not derived here.
				this.txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(this.txt80GGCeligibleamt.Text) + Conversion.Val(this.spr80GGC_Sheet1.Cells[(int)i, 4].Value));
			}
		}

		/// <summary>
		/// Gross turnover for 44AD is the sum of the account, cash and other receipt boxes; 44ADA
		/// does the same with its own three boxes.
		/// </summary>
		private void txtGTOother_TextChanged(Object sender, EventArgs e)
		{
			this.txtGTO44AD.Text = Conversions.ToString(Conversion.Val(this.txtGTOaccount.Text) + Conversion.Val(this.txtGTOCash.Text) + Conversion.Val(this.txtGTOother.Text));
		}

		private void txtGTO44ADAOther_TextChanged(Object sender, EventArgs e)
		{
			this.txtGTO44ADA.Text = Conversions.ToString(Conversion.Val(this.txtGTO44ADAaccount.Text) + Conversion.Val(this.txtGTO44ADACash.Text) + Conversion.Val(this.txtGTO44ADAOther.Text));
		}

		/// <summary>
		/// Adds the five income heads (salary, house property, business, capital gains, other
		/// sources) into the updated-return head total.
		/// </summary>
		private void txtITRUSal_TextChanged(Object sender, EventArgs e)
		{
			this.txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(this.txtITRUSal.Text) + Conversion.Val(this.txtITRUHP.Text) + Conversion.Val(this.txtITRUBP.Text) + Conversion.Val(this.txtITRUCG.Text) + Conversion.Val(this.txtITRUOS.Text));
		}

		/// <summary>
		/// Aggregate liability = amount payable + refund claimed - (payable on the last valid
		/// return + regular self-assessment tax + amount refundable). For example, 50000 + 0 -
		/// (20000 + 10000 + 0) = 20000.
		/// </summary>
		private void txtITRUAmtPayable_TextChanged(Object sender, EventArgs e)
		{
			this.txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(this.txtITRUAmtPayable.Text) + Conversion.Val(this.txtITRURefundClaimed.Text) - (Conversion.Val(this.txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(this.txtITRURegularSA.Text) + Conversion.Val(this.txtITRUAmtRefundable.Text)));
			if (Conversion.Val(this.txtITRURefundClaimed.Text) > 0.0)
			{
				this.txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(this.txtITRUAmtPayable.Text) + Conversion.Val(this.txtITRURefundClaimed.Text) - (Conversion.Val(this.txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(this.txtITRURegularSA.Text) + Conversion.Val(this.txtITRUAmtRefundable.Text)));
				this.txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(0);
			}

			// When a refund was issued, the same formula uses the issued refund instead, and the
			// result moves to the refund-issued box while the not-issued box becomes 0. If both
			// refund boxes are positive, this block runs last and its result stands.
			if (Conversion.Val(this.txtITRURefundIssue.Text) > 0.0)
			{
				this.txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(this.txtITRUAmtPayable.Text) + Conversion.Val(this.txtITRURefundIssue.Text) - (Conversion.Val(this.txtITRUAmtPayableonLastValidRet.Text) + Conversion.Val(this.txtITRURegularSA.Text) + Conversion.Val(this.txtITRUAmtRefundable.Text)));
				this.txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(0);
			}
		}

		private void sprReturn_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				this.sprITRUReturn_Sheet1.RowCount = checked(this.sprITRUReturn_Sheet1.RowCount + 1);
		}

		private void sprReasons_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				this.sprITRUReasons_Sheet1.RowCount = checked(this.sprITRUReasons_Sheet1.RowCount + 1);
		}

		private void sprITRUTxPayment_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				this.sprITRUTxPayment_Sheet1.RowCount = checked(this.sprITRUTxPayment_Sheet1.RowCount + 1);
		}

		private void sprITRUTxPayment2_Advance(Object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				this.sprITRUTxPayment2_Sheet1.RowCount = checked(this.sprITRUTxPayment2_Sheet1.RowCount + 1);
		}

		/// <summary>
		/// Both outputs are zeroed first, so they read 0 if the rate logic below is skipped. The
		/// base is the two aggregate boxes minus the 234F fee.
		/// </summary>
		private void txtAggTaxLiaRefundNotIssue_TextChanged(Object sender, EventArgs e)
		{
			this.txtITRUAddiTaxLia.Text = Conversions.ToString(0);
			this.txtITRUNetAmtPayable.Text = Conversions.ToString(0);
			double xAggTax = Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(this.txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(this.txtITRU234F.Text);
			if (xAggTax > 0.0)
			{
				// The rate depends on cboITRUTaxReturn's index: 0 gives 25%, 1 gives 50%, 2 gives
				// 60%, and any other index, including -1 for no selection, gives 70%. A non-blank
				// txtDINNo raises each rate by ten points. For example, a base of 10000 at index 1
				// gives 5000, or 6000 with a DIN.
				if (this.cboITRUTaxReturn.SelectedIndex == 0)
				{
					// Math.Round defaults to banker's rounding, so a base of 1001 at 50% gives
					// 500.5, which rounds to 500.
					this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(xAggTax * 0.25));
					if (Operators.CompareString(this.txtDINNo.Text.Trim(), "", false) != 0)
					{
						this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(xAggTax * 0.35));
					}
				}

				else if (this.cboITRUTaxReturn.SelectedIndex == 1)
				{
					this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(xAggTax * 0.5));
					if (Operators.CompareString(this.txtDINNo.Text.Trim(), "", false) != 0)
					{
						this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(xAggTax * 0.6));
					}
				}

				else if (this.cboITRUTaxReturn.SelectedIndex == 2)
				{
					this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(xAggTax * 0.6));
					if (Operators.CompareString(this.txtDINNo.Text.Trim(), "", false) != 0)
					{
						this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(xAggTax * 0.7));
					}
				}

				else
				{
					this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(xAggTax * 0.7));
					if (Operators.CompareString(this.txtDINNo.Text.Trim(), "", false) != 0)
					{
						this.txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(xAggTax * 0.8));
					}
				}
			}

			else
			{
				this.txtITRUAddiTaxLia.Text = Conversions.ToString(0);
			}

			// These handlers are called directly and in this order: the net payable must be
			// refreshed from the new additional tax before the tax due subtracts 140B payments
			// from it.
			this.txtITRUAddiTaxLia_TextChanged(null, null);
			this.txtITRUTax140B_TextChanged(null, null);
		}

		/// <summary>
		/// The rates depend on whether a DIN is present, so editing it reruns the whole
		/// additional-tax chain.
		/// </summary>
		private void txtDINNo_TextChanged(Object sender, EventArgs e)
		{
			this.txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
		}

		/// <summary>
		/// Copies the 140B payment total, normalised through Val, into the field the tax-due
		/// calculation reads.
		/// </summary>
		private void txtITRU140B_TextChanged(Object sender, EventArgs e)
		{
			this.txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(this.txtITRU140B.Text));
		}

		/// <summary>
		/// Tax due = net payable - 140B tax paid, floored at 0. For example, a net payable of 8000
		/// with 10000 paid gives -2000, which becomes 0.
		/// </summary>
		private void txtITRUTax140B_TextChanged(Object sender, EventArgs e)
		{
			this.txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text) - Conversion.Val(this.txtITRUTax140B.Text));
			if (Conversion.Val(this.txtITRUTaxDue.Text) < 0.0)
			{
				this.txtITRUTaxDue.Text = Conversions.ToString(0);
			}
		}

		/// <summary>
		/// Net payable = both aggregate liability boxes plus the additional tax.
		/// </summary>
		private void txtITRUAddiTaxLia_TextChanged(Object sender, EventArgs e)
		{
			this.txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(this.txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(this.txtITRUAddiTaxLia.Text));
		}

		/// <summary>
		/// The comparison with "Yes" is binary and so case-sensitive; any other text zeroes the
		/// last-valid-return income. Either way, total income, tax payable and refund are then
		/// copied into the ITRU fields.
		/// </summary>
		private void cboITRUAssyr_SelectedIndexChanged(Object sender, EventArgs e)
		{
			if (Operators.CompareString(this.cboITRUAssyr.Text, "Yes", false) == 0)
			{
				this.txtITRUTotHead_TextChanged(null, null);
			}
			else
			{
				this.txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
			}

			this.txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(this.txtTotalIncome.Text));
			this.txtITRUAmtPayable.Text = this.txtTaxPayable.Text;
			this.txtITRUAmtRefundable.Text = this.txtRefund.Text;
		}

		/// <summary>
		/// Recomputes the 140B payment total from column 3 of the payment spread; the second
		/// payment spread feeds txtITRU140B2 the same way.
		/// </summary>
		private void sprITRUTxPayment_Change(Object sender, ChangeEventArgs e)
		{
			this.txtITRU140B.Text = Conversions.ToString(0);
			var loopTo = this.sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1;
			for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
				this.txtITRU140B.Text = Conversions.ToString(Conversion.Val(this.txtITRU140B.Text) + Conversion.Val(this.sprITRUTxPayment_Sheet1.Cells[(int)i, 3].Value));
		}

		private void sprITRUTxPayment2_Change(Object sender, ChangeEventArgs e)
		{
			this.txtITRU140B2.Text = Conversions.ToString(0);
			var loopTo = this.sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1;
			for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
				this.txtITRU140B2.Text = Conversions.ToString(Conversion.Val(this.txtITRU140B2.Text) + Conversion.Val(this.sprITRUTxPayment2_Sheet1.Cells[(int)i, 3].Value));
		}

		private void sprITRUTxPayment_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRUTxPayment;
		}

		private void sprITRUTxPayment2_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRUTxPayment2;
		}

		/// <summary>
		/// Income on the last valid return is taken as Part B-TI total income minus the sum of
		/// heads, e.g. 900000 - 750000 gives 150000.
		/// </summary>
		private void txtITRUTotHead_TextChanged(Object sender, EventArgs e)
		{
			this.txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(this.txtITRUTotIncPartBTI.Text) - Conversion.Val(this.txtITRUTotHead.Text));
		}

		private void sprSalAllowance_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSalAllowance;
		}

		private void sprOS_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprOS;
		}

		private void sprDeduction_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprDeduction;
		}

		private void sprExemptIncome_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprExemptIncome;
		}

		private void sprSchBA_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchBA;
		}

		private void spr44AE_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr44AE;
		}

		private void sprNatureOfBusiness_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprNatureOfBusiness;
		}

		private void sprGST_MouseDown(Object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprGST;
		}

		/// <summary>
		/// Only an exact "Yes" enables the three combo and three amount controls. Any other choice
		/// disables them and also blanks the combos and zeroes the amounts, so no earlier entry
		/// remains behind a disabled control.
		/// </summary>
		private void cboSevenProvo_SelectedIndexChanged(Object sender, EventArgs e)
		{
			if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
			{
				this.cboDiposited1Crore.Enabled = true;
				this.cboTravelExpenses.Enabled = true;
				this.cboElectric.Enabled = true;
				this.txtDiposited1Crore.Enabled = true;
				this.txtTravelExpenses.Enabled = true;
				this.txtElectric.Enabled = true;
			}

			else
			{
				this.cboDiposited1Crore.Enabled = false;
				this.cboTravelExpenses.Enabled = false;
				this.cboElectric.Enabled = false;
				this.txtDiposited1Crore.Enabled = false;
				this.txtTravelExpenses.Enabled = false;
				this.txtElectric.Enabled = false;
				this.cboDiposited1Crore.Text = "";
				this.cboTravelExpenses.Text = "";
				this.cboElectric.Text = "";
				this.txtDiposited1Crore.Text = Conversions.ToString(0);
				this.txtTravelExpenses.Text = Conversions.ToString(0);
				this.txtElectric.Text = Conversions.ToString(0);
			}
		}
	}
}
