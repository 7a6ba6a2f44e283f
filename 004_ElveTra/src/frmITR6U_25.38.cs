/*
 * Keeps derived figures on a tax-return form in step with their inputs. Each TextChanged or sheet
 * Change handler re-reads its source boxes through Conversion.Val, which gives 0 for blank or
 * non-numeric text and stops at the first character it cannot parse. The handler then writes a
 * sum, difference or zero-floored result into a target box. Assigning a target box's Text raises
 * that box's TextChanged, so edits ripple forward: income heads to the overall total, balance
 * income to the normal-rate amount, tax to cess and gross liability, and then gross tax payable.
 * The four donation sheets are fully re-summed into per-category boxes, which feed the grand
 * donation totals, and two sheets grow a row when the user advances past their end.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;

namespace ElveTra;

public partial class frmITR6U_25 : Form
{
	/// <summary>
	/// Copies the income figure into txtRelief90 through a Val round-trip, so blank or non-numeric
	/// text arrives there as 0 rather than verbatim.
	/// </summary>
	private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
	{
		txtRelief90.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text));
	}

	private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
	{
		txtRelief91.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text));
	}

	/// <summary>
	/// Both TDS handlers compute the same sum from current values, so the paid total is right
	/// whichever input changed; e.g. 1200 and 300 give 1500.
	/// </summary>
	private void txtTDS16A_TextChanged(object sender, EventArgs e)
	{
		txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
	}

	private void txtSellerTDS_TextChanged(object sender, EventArgs e)
	{
		txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
	}

	/// <summary>
	/// The other-source total adds three boxes, and the race-horse handler repeats the same formula
	/// so either edit refreshes it.
	/// </summary>
	private void txtOtherIncome_TextChanged(object sender, EventArgs e)
	{
		txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
	}

	private void txtRaceHorseIncome_TextChanged(object sender, EventArgs e)
	{
		txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
	}

	/// <summary>
	/// Each of the four income-head handlers recomputes the whole sum from scratch instead of
	/// adjusting by a delta, so repeated edits cannot drift; e.g. 10000, 50000, 0 and 2500 give
	/// 62500.
	/// </summary>
	private void txtTotalOtherSourceIncome_TextChanged(object sender, EventArgs e)
	{
		txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
	}

	private void txtHPIncome_TextChanged(object sender, EventArgs e)
	{
		txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
	}

	private void txtBusinessIncome_TextChanged(object sender, EventArgs e)
	{
		txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
	}

	private void txtTotalCGTI_TextChanged(object sender, EventArgs e)
	{
		txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
	}

	private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
	{
		txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
	}

	private void txtDeductVIAII_TextChanged(object sender, EventArgs e)
	{
		txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
	}

	/// <summary>
	/// Balance income is gross income less the 10A and Chapter VI-A deductions, floored at 0: gross
	/// 500000 with 0 and 150000 gives 350000, while a VI-A figure of 600000 gives 0 rather than
	/// -100000. The two deduction handlers below repeat the same clamp.
	/// </summary>
	private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
	{
		if (((Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text)) - Conversion.Val(txtDeductionChapVIA.Text)) < 0.0)
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(0);
		}
		else
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
		}
	}

	private void txtDeduction10A_TextChanged(object sender, EventArgs e)
	{
		if (((Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text)) - Conversion.Val(txtDeductionChapVIA.Text)) < 0.0)
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(0);
		}
		else
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
		}
	}

	private void txtDeductionChapVIA_TextChanged(object sender, EventArgs e)
	{
		if (((Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text)) - Conversion.Val(txtDeductionChapVIA.Text)) < 0.0)
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(0);
		}
		else
		{
			txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
		}
	}

	/// <summary>
	/// Runs whenever one of the three handlers above writes the balance.
	/// </summary>
	private void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
	{
		// Rewriting this box's own Text raises TextChanged again, re-entering this handler
		// whenever the text from TPITRMod1.RoundNumberToNearest10 differs from what was there. The
		// lines after it read the value left by that assignment.
		txtBalanceTotalIncome.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text)));
		// Income at the normal rate is the balance less the special-rate income, held at 0 when
		// the difference is not positive: 350000 less 50000 gives 300000, while 350000 less 400000
		// gives 0.
		if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > 0.0)
		{
			txtIncChargeableNormalRate.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
		}
		else
		{
			txtIncChargeableNormalRate.Text = Conversions.ToString(0);
		}
	}

	/// <summary>
	/// Same computation, triggered from the special-rate side.
	/// </summary>
	private void txtSchSITotalIncome_TextChanged(object sender, EventArgs e)
	{
		if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > 0.0)
		{
			txtIncChargeableNormalRate.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
		}
		else
		{
			txtIncChargeableNormalRate.Text = Conversions.ToString(0);
		}
	}

	private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
	{
		// Cess is 4 percent of income plus surcharge, made whole by Math.Round, whose default
		// sends exact midpoints to the even neighbour; e.g. 100000 and 10000 give 4400.
		txtdeemedEducation.Text = Conversions.ToString(Math.Round((Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04));
		// Must follow the cess line, because it reads txtdeemedEducation back from the text just
		// written; 100000 + 10000 + 4400 gives 114400.
		txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
	}

	private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
	{
		txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text));
	}

	private void txtSplRateTax_TextChanged(object sender, EventArgs e)
	{
		txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text));
	}

	private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
	{
		// The same 4 percent cess rule as the deemed side, applied to tax on total income plus
		// txtTotalSur.
		txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * 0.04));
		// Reads the cess written on the previous line, so these two lines must keep this order.
		txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
	}

	private void txtdeemedTax_TextChanged(object sender, EventArgs e)
	{
		// Gross tax payable is the larger of deemed tax and gross liability. IIf evaluates both
		// arguments and returns an object, which GetObjectValue and ToString turn back into text.
		// On a tie the else branch supplies the liability; 9000 against 7000 gives 9000.
		txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text))));
		// Only when Sec115BBA_115BABapp() returns false is the deemed tax also copied into
		// txtTaxUs115JBCurrAssYr; otherwise that box keeps its earlier content.
		if (!Sec115BBA_115BABapp())
		{
			txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(Conversion.Val(txtdeemedTax.Text));
		}
	}

	private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
	{
		// Same maximum as the deemed-tax handler, but on the false branch it copies the gross
		// liability into txtTaxOthProvCurrAssYr instead.
		txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text))));
		if (!Sec115BBA_115BABapp())
		{
			txtTaxOthProvCurrAssYr.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text));
		}
	}

	/// <summary>
	/// Rebuilds the category A donation totals from the whole sheet on every change, rather than
	/// adjusting for the edited cell.
	/// </summary>
	private void spr80GA_Change(object sender, ChangeEventArgs e)
	{
		// Zeroing first is required because the loop accumulates by reading each box back through
		// Val and adding to it.
		txtAmtDonationA.Text = Conversions.ToString(0);
		txtELgAmtDonationA.Text = Conversions.ToString(0);
		txtCashDonationA.Text = Conversions.ToString(0);
		txtOthDonationA.Text = Conversions.ToString(0);
		checked
		{
			// NonEmptyRowCount minus one is the last row index scanned. On an empty sheet it is
			// -1, the loop body never runs, and all four boxes stay at 0. The checked context
			// makes the short cast and increment throw OverflowException instead of wrapping.
			short num = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= num; i++)
			{
				// Column 8 is rewritten as the Val sum of columns 6 and 7 before it is read three
				// lines later, so the running total uses the current row total; e.g. 2000 and 3000
				// give 5000.
				spr80GA_Sheet1.Cells[i, 8].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value)));
				// Operators.AddObject adds the raw cell object to the running double under
				// late-bound Visual Basic addition rules.
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 6].Value)));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value)));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 8].Value)));
				// Column 9 is summed as it stands; nothing in this handler computes it.
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 9].Value)));
			}
		}
	}

	/// <summary>
	/// Same scheme as category A over spr80GB, with an int index.
	/// </summary>
	private void spr80GB_Change(object sender, ChangeEventArgs e)
	{
		txtAmtDonationB.Text = Conversions.ToString(0);
		txtELgAmtDonationB.Text = Conversions.ToString(0);
		txtCashDonationB.Text = Conversions.ToString(0);
		txtOthDonationB.Text = Conversions.ToString(0);
		int num = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= num; i = checked(i + 1))
		{
			spr80GB_Sheet1.Cells[i, 8].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value)));
			txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 6].Value)));
			txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value)));
			txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 8].Value)));
			txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 9].Value)));
		}
	}

	/// <summary>
	/// Category D follows the same scheme with every column shifted right by one: 7 and 8 are
	/// summed into 9, and column 10 supplies the eligible amount.
	/// </summary>
	private void spr80GD_Change(object sender, ChangeEventArgs e)
	{
		txtAmtDonationD.Text = Conversions.ToString(0);
		txtELgAmtDonationD.Text = Conversions.ToString(0);
		txtCashDonationd.Text = Conversions.ToString(0);
		txtOthDonationD.Text = Conversions.ToString(0);
		int num = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= num; i = checked(i + 1))
		{
			spr80GD_Sheet1.Cells[i, 9].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value)));
			txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value)));
			txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value)));
			txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value)));
			txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value)));
		}
	}

	/// <summary>
	/// Same scheme as category A over spr80GC.
	/// </summary>
	private void spr80GC_Change(object sender, ChangeEventArgs e)
	{
		txtAmtDonationC.Text = Conversions.ToString(0);
		txtELgAmtDonationC.Text = Conversions.ToString(0);
		txtCashDonationC.Text = Conversions.ToString(0);
		txtOthDonationC.Text = Conversions.ToString(0);
		int num = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
		for (int i = 0; i <= num; i = checked(i + 1))
		{
			spr80GC_Sheet1.Cells[i, 8].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value)));
			txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 6].Value)));
			txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value)));
			txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 8].Value)));
			txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 9].Value)));
		}
	}

	/// <summary>
	/// Each grand total adds the matching box from all four categories. Because all four are read
	/// on every call, the result reflects current values whichever category changed.
	/// </summary>
	private void txtCashDonationA_TextChanged(object sender, EventArgs e)
	{
		txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
	}

	private void txtOthDonationA_TextChanged(object sender, EventArgs e)
	{
		txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
	}

	private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
	{
		txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
	}

	private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
	{
		txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
	}

	/// <summary>
	/// Before the five exempt-income boxes are summed, a negative net agricultural income is
	/// replaced by 0 and mirrored into txtAgriIncome. For example, -500 contributes nothing to the
	/// total.
	/// </summary>
	private void txtInterestExmptIncome_TextChanged(object sender, EventArgs e)
	{
		if (Conversion.Val(txtNetAgriIncome.Text) < 0.0)
		{
			txtNetAgriIncome.Text = Conversions.ToString(0);
		}
		txtAgriIncome.Text = txtNetAgriIncome.Text;
		txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text));
	}

	/// <summary>
	/// When the user moves forward past the sheet's last cell, one row is appended so entry can
	/// continue; moving backward adds nothing.
	/// </summary>
	private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			checked
			{
				sprBusinessActivity_Sheet1.RowCount++;
			}
		}
	}

	/// <summary>
	/// Copies the row chosen in the sub-editor into the business-activity row being edited: the
	/// chosen row's column 3 text goes to column 0 and its column 2 text to column 1.
	/// </summary>
	private void sprBusinessActivity_SubEditorClosed(object sender, SubEditorClosedEventArgs e)
	{
		// The cast requires the sub-editor to be an FpSpread; any other type throws
		// InvalidCastException.
		FpSpread fpSpread = (FpSpread)e.SubEditor;
		if (fpSpread.ActiveSheet.SelectionCount > 0)
		{
			int column = e.Column;
			// Only edits of column 0 are handled, and only when the picker has a selection and at
			// least one non-empty row; otherwise the row is left untouched.
			if (column == 0 && fpSpread.ActiveSheet.NonEmptyRowCount != 0)
			{
				sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = fpSpread.ActiveSheet.Cells[fpSpread.ActiveSheet.ActiveRowIndex, 3].Text;
				sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = fpSpread.ActiveSheet.Cells[fpSpread.ActiveSheet.ActiveRowIndex, 2].Text;
			}
		}
	}

	/// <summary>
	/// Same row-growth rule for the sprBBS sheet.
	/// </summary>
	private void sprBBS_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			checked
			{
				sprBBS_Sheet1.RowCount++;
			}
		}
	}

	/// <summary>
	/// Total relief adds the two relief boxes, which the DTAA income handlers at the top fill.
	/// </summary>
	private void txtRelief90_TextChanged(object sender, EventArgs e)
	{
		txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
	}

	/// <summary>
	/// Sums the four interest boxes; e.g. 1200, 800, 0 and 1000 give 3000.
	/// </summary>
	private void txtInt234A_TextChanged(object sender, EventArgs e)
	{
		txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
	}

	private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
	{
		// Net liability is tax payable less total relief, floored at 0: 10000 less 12000 gives 0,
		// while 10000 less 4000 gives 6000.
		if (Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text) < 0.0)
		{
			txtNetTaxLiability.Text = Conversions.ToString(0);
		}
		else
		{
			txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
		}
	}

	/// <summary>
	/// Aggregate liability adds interest to net liability, and the interest handler repeats the
	/// same sum so either side refreshes it.
	/// </summary>
	private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
	{
		txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
	}

	private void txtTotalInterest_TextChanged(object sender, EventArgs e)
	{
		txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
	}

	private void txtTotalTCS_TextChanged(object sender, EventArgs e)
	{
		txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
	}

	/// <summary>
	/// Recomputes total surcharge from both surcharge boxes, then recalculates cess and gross
	/// liability directly from that new total.
	/// </summary>
	private void txtSurcharge_TextChanged(object sender, EventArgs e)
	{
		txtTotalSur.Text = Conversions.ToString(Conversion.Val(txtSur25.Text) + Conversion.Val(txtSurcharge.Text));
		// Reads the txtTotalSur written just above, so these lines must keep this order. Tax of
		// 200000 with surcharges of 10000 and 20000 gives cess 9200 and liability 239200.
		txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * 0.04));
		txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
	}
}
