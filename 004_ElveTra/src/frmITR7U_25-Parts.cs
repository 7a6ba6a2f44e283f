/*
 * Recalculates the derived figures of a tax-return form whenever an input box or grid cell
 * changes, writing each result back into other text boxes or spreadsheet cells. Values are read
 * with Conversion.Val, so non-numeric text counts as 0, and results are written back as text.
 * Several boxes written here are inputs to other handlers in the same chain: total tax payable
 * feeds surcharge and cess, aggregate liability feeds the payable/refund split. The current-year
 * set-off grid is filled from the house-property and capital-gain boxes, and its row 17 totals
 * become the current-year loss.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7U_25
	{
		/// <summary>
		/// Rebuilds the total from zero on every grid change by adding column 10 of each row up to
		/// NonEmptyRowCount - 1. Each pass re-parses the running text, so column 10 values of 100
		/// and 250 give "0", then "100", then "350". With no non-empty rows, num is -1, the loop
		/// does not run and the box stays "0".
		/// </summary>
		private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtSellerTDS.Text = Conversions.ToString(0);
			int num = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
			for (int i = 0; i <= num; i++)
			{
				this.txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[i, 10].Value));
			}
		}

		/// <summary>
		/// Recomputes column 16 of the edited row only. The comparison is exact and case-sensitive,
		/// so the row's column 0 text must match the literal in full.
		/// </summary>
		private void sprTDS26QB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", TextCompare: false) == 0)
			{
				// For this category column 6 is left out: columns 7 = 200 and 10 = 50 give 150.
				sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
			}
			else
			{
				// Otherwise columns 6 + 7 - 10: with 1000, 200 and 50 this gives 1150.
				sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
			}
		}

		/// <summary>
		/// Same rule as the 26QB grid, shifted one column left: the result goes to column 15 and
		/// uses columns 5, 6 and 9.
		/// </summary>
		private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", TextCompare: false) == 0)
			{
				sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
			}
			else
			{
				sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
			}
		}

		/// <summary>
		/// Copies the house-property figure, with negatives clamped to 0, into exactly one of three
		/// target boxes. The exempt-income test takes priority over the provision flag, which must
		/// read exactly "Yes". Applicability_PartBTIB1 runs only after the set-off grid has been
		/// updated.
		/// </summary>
		private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
		{
			// The non-short-circuit | evaluates both exempt-income boxes; either being above 0
			// selects this branch.
			if (Conversion.Val(this.txtExmpIncomeUS1021.Text) > 0.0 | Conversion.Val(this.txtExmptIncomeUS1023C.Text) > 0.0)
			{
				this.txtBt2IncomeFromHP.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(this.txtHousePropIncome.Text))));
			}
			else if (Operators.CompareString(this.cbo22provisionFlag.Text, "Yes", TextCompare: false) == 0)
			{
				this.txtPartB37i.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(this.txtHousePropIncome.Text))));
			}
			else
			{
				this.txtHPIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtHousePropIncome.Text) < 0.0, 0, Conversion.Val(this.txtHousePropIncome.Text))));
			}
			// Splits the signed income across two grid cells so that only one is non-zero. An
			// income of 5000 sets cell [1,1] to 5000 and [0,2] to 0. An income of -5000 sets [0,2]
			// to 5000, the loss as a positive amount, and [1,1] to 0. Zero takes the first branch.
			if (Conversion.Val(this.txtHousePropIncome.Text) >= 0.0)
			{
				sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(this.txtHousePropIncome.Text);
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
			}
			else
			{
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = Conversion.Val(-Conversion.Val(this.txtHousePropIncome.Text));
				sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
			}
			Applicability_PartBTIB1();
		}

		/// <summary>
		/// Puts only a non-negative short-term gain into grid row 5. The total is computed from the
		/// signed values, so a short-term -300 and long-term 1000 leave row 5 at 0 but give a total
		/// of 700.
		/// </summary>
		private void txtShortTerm_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtShortTerm.Text) >= 0.0)
			{
				sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(this.txtShortTerm.Text);
			}
			else
			{
				sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
			}
			// The total is clamped at 0 only after both terms are added. This line matches the one
			// in txtLongTerm_TextChanged, so either edit gives the same total.
			this.txtTotalCapGain.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtShortTerm.Text) + Conversion.Val(this.txtLongTerm.Text) < 0.0, 0, Conversion.Val(this.txtShortTerm.Text) + Conversion.Val(this.txtLongTerm.Text))));
		}

		/// <summary>
		/// Mirror of txtShortTerm_TextChanged for grid row 6; a negative long-term figure writes 0
		/// to the grid but still reduces the combined total.
		/// </summary>
		private void txtLongTerm_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtLongTerm.Text) >= 0.0)
			{
				sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(this.txtLongTerm.Text);
			}
			else
			{
				sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = 0;
			}
			this.txtTotalCapGain.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtShortTerm.Text) + Conversion.Val(this.txtLongTerm.Text) < 0.0, 0, Conversion.Val(this.txtShortTerm.Text) + Conversion.Val(this.txtLongTerm.Text))));
		}

		/// <summary>
		/// Takes the current-year loss as the sum of row 17, columns 2 to 4, after any grid edit.
		/// It then re-runs Applicability_PartBTIB1 with the new value.
		/// </summary>
		private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtCurrentYearLoss.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[17, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[17, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[17, 4].Value)));
			Applicability_PartBTIB1();
		}

		/// <summary>
		/// The next five handlers use one formula: the sum of the five tax components minus the
		/// rebate, floored at 0. A change to any of those boxes therefore gives the same result. A
		/// rebate larger than the sum yields "0", never a negative figure.
		/// </summary>
		private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
			}
			else
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
			}
		}

		private void txtSplRateTax_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
			}
			else
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
			}
		}

		private void txtTaxOnAnonymousDonations_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
			}
			else
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
			}
		}

		private void txtTaxOnMaxMarginalRate_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
			}
			else
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
			}
		}

		private void txtRebate_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text) > 0.0)
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(this.txtNormalRateTax.Text) + Conversion.Val(this.txtSplRateTax.Text) + Conversion.Val(this.txtTaxOnAnonymousDonations.Text) + Conversion.Val(this.txtTaxIncChargUs115BBI.Text) + Conversion.Val(this.txtTaxOnMaxMarginalRate.Text) - Conversion.Val(this.txtRebate.Text));
			}
			else
			{
				this.txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
			}
		}

		/// <summary>
		/// Surcharge is 7.5% of tax, but the threshold test adds net agricultural income and must
		/// strictly exceed 10,000,000. Math.Round uses its default midpoint-to-even rounding. Tax
		/// 9,990,000 with agricultural income 20,000 gives surcharge 749,250, cess round(10,739,250
		/// x 0.04) = 429,570 and gross 11,168,820. Surcharge is written first because the cess and
		/// gross lines read it back from the box.
		/// </summary>
		private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtNetAgriculturalIncome.Text) > 1.0E+07)
			{
				this.txtSurcharge.Text = Conversions.ToString(Math.Round(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) * 0.075));
			}
			else
			{
				this.txtSurcharge.Text = "0";
			}
			this.txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtSurcharge.Text)) * 0.04));
			this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
		}

		/// <summary>
		/// Recomputes cess and gross from the current tax and surcharge boxes, so a surcharge
		/// entered by hand also reaches both.
		/// </summary>
		private void txtSurcharge_TextChanged(object sender, EventArgs e)
		{
			this.txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtSurcharge.Text)) * 0.04));
			this.txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text) + Conversion.Val(this.txtSurcharge.Text) + Conversion.Val(this.txtEduCess.Text));
		}

		/// <summary>
		/// Relief under 90 is set to the full DTA-applicable income figure with no cap or
		/// adjustment.
		/// </summary>
		private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
		{
			this.txtRelief90.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTAAppl.Text));
		}

		/// <summary>
		/// Relief under 91 likewise copies the DTA-not-applicable figure unchanged.
		/// </summary>
		private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
		{
			this.txtRelief91.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTANotAppl.Text));
		}

		/// <summary>
		/// Total relief is recomputed from both relief boxes, so editing either one keeps the sum
		/// current.
		/// </summary>
		private void txtRelief90_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalRelief.Text = Conversions.ToString(Conversion.Val(this.txtRelief90.Text) + Conversion.Val(this.txtRelief91.Text));
		}

		private void txtRelief91_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalRelief.Text = Conversions.ToString(Conversion.Val(this.txtRelief90.Text) + Conversion.Val(this.txtRelief91.Text));
		}

		/// <summary>
		/// Sums all four interest boxes, but this handler runs only when the 234A box changes.
		/// </summary>
		private void txtInt234A_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalInterest.Text = Conversions.ToString(Conversion.Val(this.txtInt234A.Text) + Conversion.Val(this.txtInt234B.Text) + Conversion.Val(this.txtInt234C.Text) + Conversion.Val(this.txtInt234F.Text));
		}

		/// <summary>
		/// Aggregate liability is net tax plus total interest and is recomputed when either input
		/// changes.
		/// </summary>
		private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
		{
			this.txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(this.txtNetTaxLiability.Text) + Conversion.Val(this.txtTotalInterest.Text));
		}

		private void txtTotalInterest_TextChanged(object sender, EventArgs e)
		{
			this.txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(this.txtNetTaxLiability.Text) + Conversion.Val(this.txtTotalInterest.Text));
		}

		/// <summary>
		/// The four paid-tax handlers share this sum, so any one of the four boxes changing
		/// refreshes the total.
		/// </summary>
		private void txtAdvTaxPaid_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
		}

		private void txtTDSPaid_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
		}

		private void txtTCSPaid_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
		}

		private void txtSATaxPaid_TextChanged(object sender, EventArgs e)
		{
			this.txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val(this.txtTDSPaid.Text) + Conversion.Val(this.txtTCSPaid.Text) + Conversion.Val(this.txtSATaxPaid.Text));
		}

		/// <summary>
		/// Splits the balance so that at most one of payable and refund is non-zero. Liability
		/// 50,000 against 42,000 paid gives payable 8,000 and refund 0. Equal amounts go to the
		/// else branch and leave both at 0. This runs only when the liability box changes.
		/// </summary>
		private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtAggregateLiability.Text) > Conversion.Val(this.txtTotalTaxesPaid.Text))
			{
				this.txtTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text));
				this.txtRefund.Text = "0";
			}
			else
			{
				this.txtRefund.Text = Conversions.ToString(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text));
				this.txtTaxPayable.Text = "0";
			}
		}

		/// <summary>
		/// Grows the sheet by one row whenever the event reports forward movement. Tabbing on past
		/// the last cell of Schedule K Part B therefore opens a new blank row to type into.
		/// </summary>
		private void sprSchKPartB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprSchKPartB_Sheet1;
				sheetView.RowCount++;
			}
		}
	}
}
