/*
 * Keeps the tax-return form's derived figures current by recomputing totals, balances and tax
 * amounts whenever an input box or grid changes. Each handler parses its inputs with
 * Conversion.Val, so empty or non-numeric text counts as 0 and text such as "12abc" counts as 12.
 * It then writes the result back as text. Assigning Text raises that control's TextChanged when
 * the value differs, so where the target's handler is one of these, one edit cascades through
 * several levels. An example chain runs from income heads to total, then balance income, then
 * normal-rate income. The four donation grid handlers rebuild their per-schedule totals from
 * scratch on each change.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25 : Form
	{
		private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
		{
			// Copies the amount through Val and back to text, so the relief box holds a normalized
			// number rather than the raw typed text.
			txtRelief90.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text));
		}

		private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
		{
			txtRelief91.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text));
		}

		private void txtTDS16A_TextChanged(object sender, EventArgs e)
		{
			// Both TDS handlers compute the same sum, so the paid total is right whichever input
			// changed.
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}

		private void txtSellerTDS_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
			}
		}

		private void txtOtherIncome_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// txtIncSplRate is part of this sum, but no handler in this file recomputes the
				// total when that box changes.
				txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
			}
		}

		private void txtRaceHorseIncome_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
			}
		}

		private void txtTotalOtherSourceIncome_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Total income across four heads; the other-sources term is itself a derived
				// total, so it updates whenever that total is rewritten.
				txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
			}
		}

		private void txtHPIncome_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
			}
		}

		private void txtBusinessIncome_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
			}
		}

		private void txtTotalCGTI_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
			}
		}

		private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// The Chapter VI-A deduction is the sum of its two parts; writing it triggers the
				// balance recomputation below.
				txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
			}
		}

		private void txtDeductVIAII_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
			}
		}

		private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
		{
			// Balance income is gross income less both deductions, floored at zero. For example,
			// 500000 - 0 - 150000 gives 350000, while a 600000 deduction would give -100000 and
			// show "0".
			if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0.0)
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(0);
				return;
			}
			checked
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
			}
		}

		private void txtDeduction10A_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0.0)
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(0);
				return;
			}
			checked
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
			}
		}

		private void txtDeductionChapVIA_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0.0)
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(0);
				return;
			}
			checked
			{
				txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text));
			}
		}

		private void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
		{
			// Rewriting this box's own Text re-raises this handler whenever the rounded text
			// differs. The nested call rounds again and only settles once the text stops changing.
			txtBalanceTotalIncome.Text = Conversions.ToString(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text)));
			// Income at normal rates is balance income minus special-rate income, floored at zero.
			// For example, 350000 - 50000 gives 300000.
			if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > 0.0)
			{
				checked
				{
					txtIncChargeableNormalRate.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
					return;
				}
			}
			txtIncChargeableNormalRate.Text = Conversions.ToString(0);
		}

		private void txtSchSITotalIncome_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > 0.0)
			{
				checked
				{
					txtIncChargeableNormalRate.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text));
					return;
				}
			}
			txtIncChargeableNormalRate.Text = Conversions.ToString(0);
		}

		private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
		{
			// Cess is 4% of income plus surcharge, rounded with Math.Round, which rounds .5 to the
			// nearest even number. For example, (100000 + 10000) * 0.04 gives 4400, and the deemed
			// tax is 114400. The cess box must be written first because the next line reads it
			// back.
			txtdeemedEducation.Text = Conversions.ToString(Math.Round((Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04));
			checked
			{
				txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
			}
		}

		private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Tax on total income combines normal-rate and special-rate tax; writing it
				// triggers the cess and gross liability step.
				txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text));
			}
		}

		private void txtSplRateTax_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text));
			}
		}

		private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Cess is written before gross liability because the liability line reads
				// txtEduCess.Text. For example, a tax of 50000 with no surcharge gives a cess of
				// 2000 and a liability of 52000.
				txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * 0.04));
				txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
			}
		}

		private void txtdeemedTax_TextChanged(object sender, EventArgs e)
		{
			// Gross tax payable is the larger of deemed tax and gross liability. IIf evaluates
			// both branches and returns an object, which GetObjectValue passes to ToString. For
			// example, 114400 against 52000 yields 114400. The deemed tax is copied onward only
			// when Sec115BBA_115BABapp returns false.
			txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text))));
			if (!Sec115BBA_115BABapp())
			{
				checked
				{
					txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(Conversion.Val(txtdeemedTax.Text));
				}
			}
		}

		private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
		{
			// Mirrors the deemed-tax handler: the same maximum is taken, and gross liability is
			// copied onward under the same condition.
			txtGrossTaxPayable.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text))));
			if (!Sec115BBA_115BABapp())
			{
				checked
				{
					txtTaxOthProvCurrAssYr.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text));
				}
			}
		}

		private void spr80GA_Change(object sender, ChangeEventArgs e)
		{
			// The four totals are zeroed first because the loop adds each row onto the current box
			// value.
			txtAmtDonationA.Text = Conversions.ToString(0);
			txtELgAmtDonationA.Text = Conversions.ToString(0);
			txtCashDonationA.Text = Conversions.ToString(0);
			txtOthDonationA.Text = Conversions.ToString(0);
			checked
			{
				// With no non-empty rows the bound is -1, the loop does not run, and all four
				// totals stay "0".
				short num = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
				for (short j = 0; j <= num; j++)
				{
					// Column 8 holds the row's cash amount (column 6) plus its other amount
					// (column 7). Column 9, the eligible amount, is read but not computed here.
					// Each total box is rewritten on every row, raising its TextChanged each time.
					spr80GA_Sheet1.Cells[j, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[j, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[j, 7].Value));
					txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[j, 6].Value));
					txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[j, 7].Value));
					txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[j, 8].Value));
					txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[j, 9].Value));
				}
			}
		}

		private void spr80GB_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationB.Text = Conversions.ToString(0);
			txtELgAmtDonationB.Text = Conversions.ToString(0);
			txtCashDonationB.Text = Conversions.ToString(0);
			txtOthDonationB.Text = Conversions.ToString(0);
			checked
			{
				// Same accumulation as schedule A, using an int row counter.
				int num = spr80GB_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= num; i++)
				{
					spr80GB_Sheet1.Cells[i, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value));
					txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
					txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
					txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
					txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
				}
			}
		}

		private void spr80GD_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationD.Text = Conversions.ToString(0);
			txtELgAmtDonationD.Text = Conversions.ToString(0);
			txtCashDonationd.Text = Conversions.ToString(0);
			txtOthDonationD.Text = Conversions.ToString(0);
			checked
			{
				// This grid's layout is shifted one column right: cash is column 7, other is
				// column 8, their sum goes to column 9, and the eligible amount is read from
				// column 10.
				int num = spr80GD_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= num; i++)
				{
					spr80GD_Sheet1.Cells[i, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value));
					txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
					txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
					txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
					txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
				}
			}
		}

		private void spr80GC_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationC.Text = Conversions.ToString(0);
			txtELgAmtDonationC.Text = Conversions.ToString(0);
			txtCashDonationC.Text = Conversions.ToString(0);
			txtOthDonationC.Text = Conversions.ToString(0);
			checked
			{
				// Same columns and accumulation as schedule A.
				int num = spr80GC_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= num; i++)
				{
					spr80GC_Sheet1.Cells[i, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value));
					txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
					txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
					txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
					txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
				}
			}
		}

		private void txtCashDonationA_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Cash donations across all four schedules; the sum reads every schedule box, so
				// it does not depend on which one changed.
				txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
			}
		}

		private void txtOthDonationA_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Non-cash donations summed across the four schedules.
				txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
			}
		}

		private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Total donations are the sum of the four per-schedule row totals.
				txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
			}
		}

		private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Eligible donation amounts summed across the four schedules.
				txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
			}
		}

		private void txtInterestExmptIncome_TextChanged(object sender, EventArgs e)
		{
			// Negative net agricultural income is clamped to zero before it is copied or summed.
			// This means both txtAgriIncome and the exempt total see the clamped value.
			if (Conversion.Val(txtNetAgriIncome.Text) < 0.0)
			{
				txtNetAgriIncome.Text = Conversions.ToString(0);
			}
			txtAgriIncome.Text = txtNetAgriIncome.Text;
			checked
			{
				// Exempt-income total across five sources: interest, net agricultural, other
				// exempt, treaty-exempt and pass-through.
				txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtNetAgriIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text));
			}
		}

		private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
		{
			// When the user advances past a cell, the grid gains one row, so moving forward always
			// has a row to type into.
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprBusinessActivity_Sheet1;
				SheetView sheetView2 = sheetView;
				int rowCount = sheetView2.RowCount;
				checked
				{
					sheetView.RowCount = rowCount + 1;
				}
			}
		}

		private void sprBusinessActivity_SubEditorClosed(object sender, SubEditorClosedEventArgs e)
		{
			// The sub-editor is itself a spread control. With no selection in it, nothing is
			// copied back.
			FpSpread fpSpread = (FpSpread)(object)e.SubEditor;
			if (fpSpread.ActiveSheet.SelectionCount <= 0)
			{
				return;
			}
			int column = e.Column;
			checked
			{
				// Only a column-0 pick from a non-empty list fills the row. Column 3 of the chosen
				// row goes into column 0, and column 2 into column 1.
				if (column == 0 && fpSpread.ActiveSheet.NonEmptyRowCount != 0)
				{
					sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = fpSpread.ActiveSheet.Cells[fpSpread.ActiveSheet.ActiveRowIndex, 3].Text;
					sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = fpSpread.ActiveSheet.Cells[fpSpread.ActiveSheet.ActiveRowIndex, 2].Text;
				}
			}
		}

		private void sprBBS_Advance(object sender, AdvanceEventArgs e)
		{
			// Same row-growing rule as the business activity grid.
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprBBS_Sheet1;
				SheetView sheetView2 = sheetView;
				int rowCount = sheetView2.RowCount;
				checked
				{
					sheetView.RowCount = rowCount + 1;
				}
			}
		}

		private void txtRelief90_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Total relief combines the two relief amounts, each mirrored from its treaty
				// income box.
				txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
			}
		}

		private void txtInt234A_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Total interest sums the four interest amounts; this handler is on the 234A box
				// only.
				txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
			}
		}

		private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
		{
			// Net tax liability is tax payable less relief, floored at zero, like the
			// balance-income rule.
			if (Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text) < 0.0)
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);
				return;
			}
			checked
			{
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
			}
		}

		private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Aggregate liability is net tax plus interest; both handlers compute the same
				// sum.
				txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
			}
		}

		private void txtTotalInterest_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
			}
		}

		private void txtTotalTCS_TextChanged(object sender, EventArgs e)
		{
			// The TCS total is mirrored into the TCS-paid box in normalized numeric form.
			txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
		}

		private void txtSurcharge_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Surcharge feeds cess, so after totaling the two surcharge parts this repeats the
				// cess and gross-liability steps in the same order. Cess is computed before gross
				// liability.
				txtTotalSur.Text = Conversions.ToString(Conversion.Val(txtSur25.Text) + Conversion.Val(txtSurcharge.Text));
				txtEduCess.Text = Conversions.ToString(Math.Round((Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text)) * 0.04));
				txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotalSur.Text) + Conversion.Val(txtEduCess.Text));
			}
		}
	}
}
