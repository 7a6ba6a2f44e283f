/*
 * Copies a parsed ITR7 return object into the form's grids and text boxes, one schedule at a time.
 * Each import writes values into fixed cell positions and then calls the matching grid's _Change
 * handler with null sender and arguments, so that handler runs on the freshly loaded data. The
 * loops share the form-level field i as their row index and reset it before use. Optional sections
 * are tested with IsNothing, so an absent schedule leaves its controls as they were, but the grid
 * handlers after each block still run.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7U_25 : System.Windows.Forms.Form
	{


		/// <summary>
		/// Writes the seven Schedule115BBI values into rows 0 to 6 of column 1 in a fixed order.
		/// The Total is copied as given in the input, not summed from the rows above it.
		/// </summary>
		private void ImportSchedule115BBI(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
		{
			spr115BBI_Sheet1.Cells[0, 1].Value = ITR7.Schedule115BBI.DeemedIncSec1023C_113;
			spr115BBI_Sheet1.Cells[1, 1].Value = ITR7.Schedule115BBI.DeemedIncSec111B;
			spr115BBI_Sheet1.Cells[2, 1].Value = ITR7.Schedule115BBI.IncDeemedSec131c;
			spr115BBI_Sheet1.Cells[3, 1].Value = ITR7.Schedule115BBI.IncNotExemptSec131d;
			spr115BBI_Sheet1.Cells[4, 1].Value = ITR7.Schedule115BBI.IncNotExcludedSec111c;
			spr115BBI_Sheet1.Cells[5, 1].Value = ITR7.Schedule115BBI.IncAccInExcess;
			spr115BBI_Sheet1.Cells[6, 1].Value = ITR7.Schedule115BBI.Total;
			// Calling the handler directly with nulls lets it process the grid after all seven
			// cells are filled.
			spr115BBI_Change(null, null);
		}

		/// <summary>
		/// Loads advance-tax payments, the two TDS schedules and TCS into their grids in that
		/// order, running each grid's change handler after its block.
		/// </summary>
		private void ImportSchedule_IT_TDS2_TDS3_TCS(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
		{
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleIT))
			{
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleIT.TaxPayment))
				{
					// Row writing starts at the top of the grid. Rows beyond the imported count
					// keep whatever they held before.
					i = 0;
					foreach (var item_3 in ITR7.ScheduleIT.TaxPayment)
					{
						// Growth compares the whole list's count, not the current row, with
						// RowCount - 1. Example: RowCount 1 and five payments gives 5 >= 0, then 5
						// >= 1, and so on, adding one row per item to reach 6. Row i is therefore
						// always present before it is written.
						if (ITR7.ScheduleIT.TaxPayment.Count >= sprAdvanceTax_Sheet1.RowCount - 1)
							sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;

						sprAdvanceTax_Sheet1.Cells[i, 1].Value = item_3.BSRCode;
						// The deposit date is reformatted as dd/MM/yyyy only when IsDate accepts
						// it. Otherwise the cell is not touched.
						if (Microsoft.VisualBasic.Information.IsDate(item_3.DateDep))
							sprAdvanceTax_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(item_3.DateDep), "dd/MM/yyyy");
						// The challan serial number goes into the cell as text, not as a numeric
						// value.
						sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(item_3.SrlNoOfChaln);
						sprAdvanceTax_Sheet1.Cells[i, 4].Value = item_3.Amt;
						checked { i += 1; }
					}
				}
			}

			// Runs even when ScheduleIT or its payment list is absent.
			sprAdvanceTax_Change(null, null);

			if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTDS2))
			{
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTDS2.TDSOthThanSalaryDtls))
				{
					i = 0;
					foreach (var item_4 in ITR7.ScheduleTDS2.TDSOthThanSalaryDtls)
					{
						// Uses the same count-based row growth as the advance-tax grid.
						if (ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Count >= sprTDS16A_Sheet1.RowCount - 1)
							sprTDS16A_Sheet1.RowCount = sprTDS16A_Sheet1.RowCount + 1;
						// Maps the credit code to its display text. Any other code, including
						// null, blanks the cell.
						if (item_4.TDSCreditName == "S")
							sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
						else if (item_4.TDSCreditName == "O")
							sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
						else
							sprTDS16A_Sheet1.Cells[i, 0].Text = "";

						// The other person's PAN and Aadhaar are written only when present.
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.PANofOtherPerson))
							sprTDS16A_Sheet1.Cells[i, 1].Text = item_4.PANofOtherPerson;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.AadhaarOfOtherPerson))
							sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(item_4.AadhaarOfOtherPerson);

						sprTDS16A_Sheet1.Cells[i, 3].Text = item_4.TANOfDeductor;

						// The deducted year and the brought-forward amount are written together,
						// both depending on BroughtFwdTDSAmt being present.
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.BroughtFwdTDSAmt))
						{
							sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(item_4.DeductedYr);
							sprTDS16A_Sheet1.Cells[i, 5].Value = item_4.BroughtFwdTDSAmt;
						}

						// Each optional deducted or claimed amount is written only when present,
						// leaving the cell as it was otherwise. TaxClaimedOwnHands below is the
						// one written unconditionally.
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.TaxDeductCreditDtls.TaxDeductedOwnHands))
							sprTDS16A_Sheet1.Cells[i, 6].Value = item_4.TaxDeductCreditDtls.TaxDeductedOwnHands;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.TaxDeductCreditDtls.TaxDeductedIncome))
							sprTDS16A_Sheet1.Cells[i, 7].Value = item_4.TaxDeductCreditDtls.TaxDeductedIncome;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.TaxDeductCreditDtls.TaxDeductedTDS))
							sprTDS16A_Sheet1.Cells[i, 8].Value = item_4.TaxDeductCreditDtls.TaxDeductedTDS;
						sprTDS16A_Sheet1.Cells[i, 9].Value = item_4.TaxDeductCreditDtls.TaxClaimedOwnHands;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.TaxDeductCreditDtls.TaxClaimedIncome))
							sprTDS16A_Sheet1.Cells[i, 10].Value = item_4.TaxDeductCreditDtls.TaxClaimedIncome;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.TaxDeductCreditDtls.TaxClaimedTDS))
							sprTDS16A_Sheet1.Cells[i, 11].Value = item_4.TaxDeductCreditDtls.TaxClaimedTDS;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_4.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN))
							sprTDS16A_Sheet1.Cells[i, 12].Text = item_4.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;

						sprTDS16A_Sheet1.Cells[i, 13].Value = item_4.GrossAmount;
						sprTDS16A_Sheet1.Cells[i, 14].Value = item_4.HeadOfIncome;
						sprTDS16A_Sheet1.Cells[i, 15].Value = item_4.AmtCarriedFwd;
						sprTDS16A_Sheet1.Cells[i, 16].Value = item_4.TDSSection;

						checked { i += 1; }
					}
				}
				// The total comes from the input's own TotalTDSonOthThanSals, not from the rows.
				// It is set only when ScheduleTDS2 exists.
				txtTDS16A.Text = Conversions.ToString(ITR7.ScheduleTDS2.TotalTDSonOthThanSals);
			}

			sprTDS16A_Change(null, null);

			if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTDS3))
			{
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTDS3.TDS3onOthThanSalDtls))
				{
					i = 0;
					foreach (var item_5 in ITR7.ScheduleTDS3.TDS3onOthThanSalDtls)
					{
						// Same count-based row growth as the other TDS grid.
						if (ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Count >= sprTDS26QB_Sheet1.RowCount - 1)
							sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1;

						if (item_5.TDSCreditName == "S")
							sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
						else if (item_5.TDSCreditName == "O")
							sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
						else
							sprTDS26QB_Sheet1.Cells[i, 0].Text = "";

						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.PANofOtherPerson))
							sprTDS26QB_Sheet1.Cells[i, 1].Text = item_5.PANofOtherPerson;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.AadhaarOfOtherPerson))
							sprTDS26QB_Sheet1.Cells[i, 2].Text = Conversions.ToString(item_5.AadhaarOfOtherPerson);

						// This grid has the buyer or tenant PAN and Aadhaar in columns 3 and 4.
						// Every later column sits one place further right than in the TDS2 grid,
						// ending at column 17.
						sprTDS26QB_Sheet1.Cells[i, 3].Text = item_5.PANOfBuyerTenant;

						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.AadhaarOfBuyerTenant))
							sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(item_5.AadhaarOfBuyerTenant);

						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.BroughtFwdTDSAmt))
						{
							sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(item_5.DeductedYr);
							sprTDS26QB_Sheet1.Cells[i, 6].Value = item_5.BroughtFwdTDSAmt;
						}
						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.TaxDeductCreditDtls.TaxDeductedOwnHands))
							sprTDS26QB_Sheet1.Cells[i, 7].Value = item_5.TaxDeductCreditDtls.TaxDeductedOwnHands;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.TaxDeductCreditDtls.TaxDeductedIncome))
							sprTDS26QB_Sheet1.Cells[i, 8].Value = item_5.TaxDeductCreditDtls.TaxDeductedIncome;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.TaxDeductCreditDtls.TaxDeductedTDS))
							sprTDS26QB_Sheet1.Cells[i, 9].Value = item_5.TaxDeductCreditDtls.TaxDeductedTDS;

						sprTDS26QB_Sheet1.Cells[i, 10].Value = item_5.TaxDeductCreditDtls.TaxClaimedOwnHands;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.TaxDeductCreditDtls.TaxClaimedIncome))
							sprTDS26QB_Sheet1.Cells[i, 11].Value = item_5.TaxDeductCreditDtls.TaxClaimedIncome;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.TaxDeductCreditDtls.TaxClaimedTDS))
							sprTDS26QB_Sheet1.Cells[i, 12].Value = item_5.TaxDeductCreditDtls.TaxClaimedTDS;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_5.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN))
							sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(item_5.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN);
						sprTDS26QB_Sheet1.Cells[i, 14].Value = item_5.GrossAmount;
						sprTDS26QB_Sheet1.Cells[i, 15].Value = item_5.HeadOfIncome;
						sprTDS26QB_Sheet1.Cells[i, 16].Value = item_5.AmtCarriedFwd;
						sprTDS26QB_Sheet1.Cells[i, 17].Value = item_5.TDSSection;
						checked { i += 1; }
					}
				}
				// Like TDS2, the text box receives the schedule's stated total only when the
				// schedule exists.
				txtSellerTDS.Text = Conversions.ToString(ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal);
			}

			sprTDS26QB_Change(null, null);

			if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTCS))
			{
				// The row index is reset before the detail list is checked, so it is zero even
				// when the list is absent.
				i = 0;
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTCS.TCSDetails))
				{
					foreach (var item_6 in ITR7.ScheduleTCS.TCSDetails)
					{
						// Unlike the TDS grids, growth here depends on the current row. Example:
						// with RowCount 2 and i = 1, the grid grows to 3 rows, keeping one spare
						// row after the last filled one.
						if (i >= sprTCS_Sheet1.RowCount - 1)
							sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1;

						// Only "S" and "O" are mapped. Other codes leave the cell's earlier text
						// in place rather than clearing it.
						if (item_6.EmployerOrDeductorOrCollectDetl.TCSCreditName == "S")
							sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
						else if (item_6.EmployerOrDeductorOrCollectDetl.TCSCreditName == "O")
							sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";

						sprTCS_Sheet1.Cells[i, 1].Text = item_6.EmployerOrDeductorOrCollectDetl.TAN;
						sprTCS_Sheet1.Cells[i, 2].Text = item_6.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
						if (!Microsoft.VisualBasic.Information.IsNothing(item_6.DeductedYr) && Conversion.Val(item_6.DeductedYr) > 0d)
							sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(item_6.DeductedYr);
						sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(item_6.DeductedYr);
						sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(item_6.BroughtFwdTCSAmt);
						sprTCS_Sheet1.Cells[i, 5].Value = item_6.TCSCurrFYDtls.TCSAmtCollOwnHands;
						sprTCS_Sheet1.Cells[i, 6].Value = item_6.TCSCurrFYDtls.TCSAmtCollOthrHands;
						sprTCS_Sheet1.Cells[i, 7].Value = item_6.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
						// The amount claimed in another person's hands and that person's PAN both
						// come from one nested object.
						sprTCS_Sheet1.Cells[i, 8].Value = item_6.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
						sprTCS_Sheet1.Cells[i, 9].Text = item_6.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
						sprTCS_Sheet1.Cells[i, 10].Value = item_6.AmtCarriedFwd;
						checked { i += 1; }
					}
				}
				// TotalSchTCS is copied as given, not summed from the grid.
				txtTotalTCS.Text = Conversions.ToString(ITR7.ScheduleTCS.TotalSchTCS);
			}

			sprTCS_Change(null, null);
		}

		/// <summary>
		/// Fills the verification name, father's name and PAN. It then maps the two-letter capacity
		/// code to a fixed index in cboCapacity, so the combo's item order must match these
		/// indexes.
		/// </summary>
		private void ImportVerification(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
		{
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.Verification))
			{
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.Verification.Declaration))
				{
					txtFullName.Text = ITR7.Verification.Declaration.AssesseeVerName;
					txtFatherName.Text = ITR7.Verification.Declaration.FatherName;
					txtVerfPAN.Text = ITR7.Verification.Declaration.AssesseeVerPAN;
					var switchExpr = ITR7.Verification.Declaration.Capacity;
					// A null code becomes "" and matches no case, as does any unknown code. In
					// both cases the combo keeps its current selection.
					switch (switchExpr ?? "")
					{
						case "MD":
							{
								cboCapacity.SelectedIndex = 0;
								break;
							}

						case "DR":
							{
								cboCapacity.SelectedIndex = 1;
								break;
							}

						case "PO":
							{
								cboCapacity.SelectedIndex = 2;
								break;
							}

						case "CE":
							{
								cboCapacity.SelectedIndex = 3;
								break;
							}

						case "OT":
							{
								cboCapacity.SelectedIndex = 4;
								break;
							}

						case "RE":
							{
								cboCapacity.SelectedIndex = 5;
								break;
							}
					}
				}

				// The verification date is shown as dd/MM/yyyy only when present and accepted by
				// IsDate. The place is copied whether or not a Declaration exists.
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.Verification.Date))
					if (Microsoft.VisualBasic.Information.IsDate(ITR7.Verification.Date))
						mskDate.Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(ITR7.Verification.Date), "dd/MM/yyyy");
				txtVerfPlace.Text = ITR7.Verification.Place;
			}
		}
	}
}
