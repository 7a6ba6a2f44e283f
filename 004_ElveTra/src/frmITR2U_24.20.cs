/*
 * Fills the "other sources" income screen of this form from an already-parsed return object.
 * ImportScheduleOS walks objJSon.ITR.ITR2.ScheduleOS in a fixed order, writing scalar amounts into
 * text boxes and repeating detail lists into spreadsheet grids. Grids are grown on demand so each
 * keeps a spare row after the last one written. Two grid change handlers are called by hand after
 * their grids are filled. SetAccrualRow places each category's five date-range amounts into a
 * fixed row of the accrual grid.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2U_24 : global::System.Windows.Forms.Form
	{
		/// <summary>
		/// Reads the ScheduleOS branch of the object and writes it to the controls; the object is
		/// passed by ref but never reassigned here. Grids loaded from row 0 overwrite whatever
		/// those rows held.
		/// </summary>
		private void ImportScheduleOS(ref BriteRex.API21.ITR2U_24MainJson objJSon)
		{
			// Shared row counter, reset before each grid that starts from the top.
			short row = 0;
			var scheduleOS = objJSon.ITR.ITR2.ScheduleOS;
			var otherIncome = scheduleOS.IncOthThanOwnRaceHorse;

			txtOtherGrossIncome.Text = Conversions.ToString(otherIncome.GrossIncChrgblTaxAtAppRate);
			txtDividendIncome.Text = Conversions.ToString(otherIncome.DividendGross);
			txtDividendOthThan22e.Text = Conversions.ToString(otherIncome.DividendOthThan22e);
			txtDividend22e.Text = Conversions.ToString(otherIncome.Dividend22e);
			txtInterestIncome.Text = Conversions.ToString(otherIncome.InterestGross);
			txtOSbnksaving.Text = Conversions.ToString(otherIncome.IntrstFrmSavingBank);
			txtOSTermDeposit.Text = Conversions.ToString(otherIncome.IntrstFrmTermDeposit);
			txtOSTaxRefund.Text = Conversions.ToString(otherIncome.IntrstFrmIncmTaxRefund);
			txtOSPassInc.Text = Conversions.ToString(otherIncome.NatofPassThrghIncome);
			txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(otherIncome.IntrstSec10XIFirstProviso);
			txtIntrstSec10XISecondProviso.Text = Conversions.ToString(otherIncome.IntrstSec10XISecondProviso);
			txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(otherIncome.IntrstSec10XIIFirstProviso);
			txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(otherIncome.IntrstSec10XIISecondProviso);
			txtOSotherinterest.Text = Conversions.ToString(otherIncome.IntrstFrmOthers);
			txtRentalIncome.Text = Conversions.ToString(otherIncome.RentFromMachPlantBldgs);
			txtTot562x.Text = Conversions.ToString(otherIncome.Tot562x);
			txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(otherIncome.Aggrtvaluewithoutcons562x);
			txtimmovpropwithoutcons562x.Text = Conversions.ToString(otherIncome.Immovpropwithoutcons562x);
			txtimmovpropinadeqcons562x.Text = Conversions.ToString(otherIncome.Immovpropinadeqcons562x);
			txtanyotherpropwithoutcons562x.Text = Conversions.ToString(otherIncome.Anyotherpropwithoutcons562x);
			txtanyotherpropinadeqcons562x.Text = Conversions.ToString(otherIncome.Anyotherpropinadeqcons562x);
			txtFamilyPension.Text = Conversions.ToString(otherIncome.FamilyPension);
			txtOSNotified89A.Text = Conversions.ToString(otherIncome.IncomeNotified89AOS);

			// The 89A country list is optional, so the grid is only touched when the list exists.
			if (!Information.IsNothing(otherIncome.IncomeNotified89ATypeOS))
			{
				short row89A = 0;
				foreach (var item in otherIncome.IncomeNotified89ATypeOS)
				{
					// Grows the grid whenever the row about to be written is the last one. For
					// example, with RowCount 3 and row 2, 2 >= 2 raises RowCount to 4, so the grid
					// keeps one empty trailing row.
					if (row89A >= sprOS89A_Sheet1.RowCount - 1)
					{
						sprOS89A_Sheet1.RowCount += 1;
					}
					// The country code is turned into display text by clsITRItems.Get89ACountry
					// before it is stored.
					sprOS89A_Sheet1.Cells[row89A, 0].Text = clsITRItems.Get89ACountry(item.NOT89ACountrycode);
					sprOS89A_Sheet1.Cells[row89A, 1].Text = Conversions.ToString(item.NOT89AAmount);
					row89A++;
				}
			}

			txtOSOthNotified89A.Text = Conversions.ToString(otherIncome.IncomeNotifiedOther89AOS);
			txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(otherIncome.IncomeNotifiedPrYr89AOS);
			txtOSOthers.Text = Conversions.ToString(otherIncome.AnyOtherIncome);

			// Only OthersInc is checked for null; its OthersIncDtls list is enumerated directly.
			if (!Information.IsNothing(otherIncome.OthersInc))
			{
				foreach (var item in otherIncome.OthersInc.OthersIncDtls)
				{
					if (row >= sprOSOther_Sheet1.RowCount - 1)
					{
						sprOSOther_Sheet1.RowCount += 1;
					}
					sprOSOther_Sheet1.Cells[row, 0].Text = item.OthNatOfInc;
					sprOSOther_Sheet1.Cells[row, 1].Text = Conversions.ToString(item.OthAmount);
					row++;
				}
			}

			txtOSTotSI.Text = Conversions.ToString(otherIncome.IncChargeableSpecialRates);
			txtWinningFromLotteries.Text = Conversions.ToString(otherIncome.LtryPzzlChrgblUs115BB);
			txtWinningFromLotteries.Text = Conversions.ToString(otherIncome.IncChrgblUs115BBJ);
			txtOSTot115BBE.Text = Conversions.ToString(otherIncome.IncChrgblUs115BBE);
			txtOS68.Text = Conversions.ToString(otherIncome.CashCreditsUs68);
			txtOS69.Text = Conversions.ToString(otherIncome.UnExplndInvstmntsUs69);
			txtOS69A.Text = Conversions.ToString(otherIncome.UnExplndMoneyUs69A);
			txtOS69B.Text = Conversions.ToString(otherIncome.UnDsclsdInvstmntsUs69B);
			txtOS69C.Text = Conversions.ToString(otherIncome.UnExplndExpndtrUs69C);
			txtOS69D.Text = Conversions.ToString(otherIncome.AmtBrwdRepaidOnHundiUs69D);

			row = 0;
			// Both the container and its detail list are checked, since either may be absent.
			if (!Information.IsNothing(otherIncome.TaxAccumulatedBalRecPF) && !Information.IsNothing(otherIncome.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls))
			{
				// Each pass overwrites the same three text boxes, so with several entries the
				// boxes show the last entry's values.
				foreach (var item in otherIncome.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
				{
					txtOSPFAY.Text = item.AssessmentYear;
					txtOSPFIncome.Text = Conversions.ToString(item.IncomeBenefit);
					txtOSPFTax.Text = Conversions.ToString(item.TaxBenefit);
				}
			}

			txtIncChrgAtSpecialRate.Text = Conversions.ToString(otherIncome.OthersGross);

			// Unlike the other grids, this one appends after rows that already hold data instead
			// of starting at row 0. The checked cast throws OverflowException if the non-empty
			// count exceeds the short range.
			row = checked((short)sprOSSI_Sheet1.NonEmptyRowCount);
			if (!Information.IsNothing(otherIncome.OthersGrossDtls))
			{
				foreach (var item in otherIncome.OthersGrossDtls)
				{
					// Guards the index so a negative starting count still begins writing at row 0.
					if (row < 0)
					{
						row = 0;
					}
					if (row >= sprOSSI_Sheet1.RowCount - 1)
					{
						sprOSSI_Sheet1.RowCount += 1;
					}
					// The description goes in through Value rather than Text, so the cell keeps
					// the object as given.
					sprOSSI_Sheet1.Cells[row, 0].Value = item.SourceDescription;
					sprOSSI_Sheet1.Cells[row, 1].Text = Conversions.ToString(item.SourceAmount);
					row++;
				}
			}
			// Runs the grid's change handler once, after all rows are written, passing null sender
			// and event arguments.
			sprOSSI_Change(null, null);

			txtOS_SI_PassIncome.Text = Conversions.ToString(otherIncome.PassThrIncOSChrgblSplRate);

			row = 0;
			if (!Information.IsNothing(otherIncome.PTIOthersGrossDtls))
			{
				txtDTAA.Text = Conversions.ToString(otherIncome.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
			}

			row = 0;
			// NRIOsDTAA is optional; when present, each treaty entry fills one row of ten columns
			// starting from row 0.
			if (!Information.IsNothing(otherIncome.IncChargblSplRateOS.NRIOsDTAA))
			{
				foreach (var item in otherIncome.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
				{
					if (row >= sprOS2_Sheet1.RowCount - 1)
					{
						sprOS2_Sheet1.RowCount += 1;
					}
					sprOS2_Sheet1.Cells[row, 0].Text = Conversions.ToString(item.DTAAamt);
					sprOS2_Sheet1.Cells[row, 1].Text = item.NatureOfIncome;
					sprOS2_Sheet1.Cells[row, 2].Text = item.CountryName;
					sprOS2_Sheet1.Cells[row, 3].Text = item.CountryCodeExcludingIndia;
					sprOS2_Sheet1.Cells[row, 4].Text = item.DTAAarticle;
					sprOS2_Sheet1.Cells[row, 5].Text = Conversions.ToString(item.RateAsPerTreaty);
					// Binary, case-sensitive comparison: only an exact "Y" shows "Yes". "y", any
					// other text or null (treated as empty) shows "No".
					sprOS2_Sheet1.Cells[row, 6].Text = Operators.CompareString(item.TaxRescertifiedFlag, "Y", false) == 0 ? "Yes" : "No";
					// The included item number is stored as a cell value, not as text.
					sprOS2_Sheet1.Cells[row, 7].Value = item.ItemNoincl;
					sprOS2_Sheet1.Cells[row, 8].Text = Conversions.ToString(item.RateAsPerITAct);
					sprOS2_Sheet1.Cells[row, 9].Text = Conversions.ToString(item.ApplicableRate);
					row++;
				}
			}
			// Calls the treaty grid's change handler once, after all its rows are written, again
			// with null arguments.
			spros2_Change(null, null);

			// Section 57 deductions are read without a null check on Deductions.
			txtExpensesSec57.Text = Conversions.ToString(otherIncome.Deductions.Expenses);
			txtUsrIntExp57.Text = Conversions.ToString(otherIncome.Deductions.UsrIntExp57);
			txtIntExp57.Text = Conversions.ToString(otherIncome.Deductions.IntExp57);
			txtDeductionUs57iia.Text = Conversions.ToString(otherIncome.Deductions.DeductionUs57iia);
			txtDepreciationSec57.Text = Conversions.ToString(otherIncome.Deductions.Depreciation);
			txtTotalSec57.Text = Conversions.ToString(otherIncome.Deductions.TotDeductions);
			txtOSDed58.Text = Conversions.ToString(otherIncome.AmtNotDeductibleUs58);
			txtOSDed59.Text = Conversions.ToString(otherIncome.ProfitChargTaxUs59);
			txtIncreliefus89AOS.Text = Conversions.ToString(otherIncome.Increliefus89AOS);
			txtIncomeFrmOthSrc.Text = Conversions.ToString(otherIncome.BalanceNoRaceHorse);
			// Conversion.Val reads the leading numeric part of the total, so text with no leading
			// number becomes 0 before it is shown.
			txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val((object)scheduleOS.TotOthSrcNoRaceHorse));

			// Race-horse income fields are read straight from IncFromOwnHorse with no null check.
			txtReceiptRaceHorse.Text = Conversions.ToString(scheduleOS.IncFromOwnHorse.Receipts);
			txtDeductionSec57RaceHorse.Text = Conversions.ToString(scheduleOS.IncFromOwnHorse.DeductSec57);
			txtOSDed58RaceHor.Text = Conversions.ToString(scheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
			txtOSDed59RaceHor.Text = Conversions.ToString(scheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
			txtBalanceRaceHorseIncome.Text = Conversions.ToString(scheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);

			// Each optional category below owns one fixed row of the accrual grid, 0 through 9 in
			// this order. A missing category leaves its row as it was.
			if (!Information.IsNothing(scheduleOS.IncFrmLottery))
			{
				var range = scheduleOS.IncFrmLottery.DateRange;
				SetAccrualRow(0, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.IncFrmOnGames))
			{
				var range = scheduleOS.IncFrmOnGames.DateRange;
				SetAccrualRow(1, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.DividendIncUs115BBDA))
			{
				var range = scheduleOS.DividendIncUs115BBDA.DateRange;
				SetAccrualRow(2, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.DividendIncUs115A1ai))
			{
				var range = scheduleOS.DividendIncUs115A1ai.DateRange;
				SetAccrualRow(3, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.DividendIncUs115A1aA))
			{
				var range = scheduleOS.DividendIncUs115A1aA.DateRange;
				SetAccrualRow(4, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.DividendIncUs115AC))
			{
				var range = scheduleOS.DividendIncUs115AC.DateRange;
				SetAccrualRow(5, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.DividendIncUs115ACA))
			{
				var range = scheduleOS.DividendIncUs115ACA.DateRange;
				SetAccrualRow(6, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.DividendIncUs115AD1i))
			{
				var range = scheduleOS.DividendIncUs115AD1i.DateRange;
				SetAccrualRow(7, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.DividendDTAA))
			{
				var range = scheduleOS.DividendDTAA.DateRange;
				SetAccrualRow(8, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(scheduleOS.NOT89A))
			{
				var range = scheduleOS.NOT89A.DateRange;
				SetAccrualRow(9, range.Upto15Of6, range.Upto15Of9, range.Up16Of9To15Of12, range.Up16Of12To15Of3, range.Up16Of3To31Of3);
			}
		}

		/// <summary>
		/// Writes the amounts left to right into columns 1 onward of the given accrual row, leaving
		/// column 0 untouched. With five amounts, amounts[0] lands in column 1 and amounts[4] in
		/// column 5; the row must already exist, because the grid is not grown here.
		/// </summary>
		private void SetAccrualRow(int row, params object[] amounts)
		{
			for (int column = 0; column < amounts.Length; column++)
			{
				// The column is offset by one, so index 0 of the amounts never writes into column
				// 0.
				sprOSAccruDtls_Sheet1.Cells[row, column + 1].Text = Conversions.ToString(amounts[column]);
			}
		}
	}
}
