/*
 * Copies deduction and alternate-minimum-tax figures from a parsed ITR3 JSON object into this
 * form's text box and spreadsheet grids. Each method tests a schedule with Information.IsNothing
 * before reading it and then writes values into fixed row and column positions. The ITR3 argument
 * is passed by ref but only read here. Two grids, AMTC and 80GGA, get extra rows when the imported
 * list is longer than the sheet. After filling, the AMT and 80GGA imports call that grid's change
 * handler directly with null sender and arguments.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;
using ScheduleAMTCDtlsJson = BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleAMTCJSon.ScheduleAMTCDtlsJson;
using DonationDtlsSciRsrchRuralDevJson = BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson;
namespace ElveTra;

public partial class frmITR3_25 : System.Windows.Forms.Form
{
	/// <summary>
	/// Fills the 80-IA text box, column 2 of the 80-IB grid and column 3 of the 80-IC grid. Each
	/// detail list is written to a single cell, so with several entries each pass overwrites the
	/// last and only the final entry's amount remains; an empty list leaves the cell unchanged.
	/// </summary>
	private void ImportSchedule80IA(ref ITR3JSon ITR3)
	{
		// The loop runs only when both the schedule and its detail list are present.
		if (!Information.IsNothing(ITR3.Schedule80_IA) && !Information.IsNothing(ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson in ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
			{
				// The text box needs a string, so the amount goes through Conversions.ToString;
				// the grid cells below take the raw value.
				txtSchedule80IA.Text = Conversions.ToString(Sch80DeductAmtDtlsJson.DeductAmountSec80);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IB))
		{
			if (!Information.IsNothing(ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls))
			{
				foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson2 in ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
				{
					// 80-IB detail amounts go to rows 1 to 4 of column 2, one row per deduction
					// type; row 0 is not written.
					sprSch80IB_Sheet1.Cells[1, 2].Value = Sch80DeductAmtDtlsJson2.DeductAmountSec80;
				}
			}
			if (!Information.IsNothing(ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls))
			{
				foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson3 in ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
				{
					sprSch80IB_Sheet1.Cells[2, 2].Value = Sch80DeductAmtDtlsJson3.DeductAmountSec80;
				}
			}
			if (!Information.IsNothing(ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls))
			{
				foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson4 in ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
				{
					sprSch80IB_Sheet1.Cells[3, 2].Value = Sch80DeductAmtDtlsJson4.DeductAmountSec80;
				}
			}
			if (!Information.IsNothing(ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls))
			{
				foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson5 in ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
				{
					sprSch80IB_Sheet1.Cells[4, 2].Value = Sch80DeductAmtDtlsJson5.DeductAmountSec80;
				}
			}
			// The 80-IB total is written whenever the schedule exists, even if every detail list
			// was null.
			sprSch80IB_Sheet1.Cells[5, 2].Value = ITR3.Schedule80_IB.TotSchedule80_IB;
		}
		// Without an 80-IC schedule the method stops here, leaving the whole 80-IC grid untouched.
		if (Information.IsNothing(ITR3.Schedule80_IC))
		{
			return;
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInSikkim_Und))
		{
			// Sikkim, Himachal and Uttaranchal use rows 0 to 2. These three test the wrapper
			// object, while the north-east states below test the list itself. Row 3 is skipped,
			// and the north-east states fill rows 4 to 10.
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson6 in ITR3.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[0, 3].Value = Sch80DeductAmtDtlsJson6.DeductAmountSec80;
				// i is a form-level counter shared outside this method, raised once per imported
				// 80-IC entry; the checked addition throws OverflowException instead of wrapping.
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInHimachalP_Und))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson7 in ITR3.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[1, 3].Value = Sch80DeductAmtDtlsJson7.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInUttaranchal_Und))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson8 in ITR3.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[2, 3].Value = Sch80DeductAmtDtlsJson8.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson9 in ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[4, 3].Value = Sch80DeductAmtDtlsJson9.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson10 in ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[5, 3].Value = Sch80DeductAmtDtlsJson10.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson11 in ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[6, 3].Value = Sch80DeductAmtDtlsJson11.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson12 in ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[7, 3].Value = Sch80DeductAmtDtlsJson12.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson13 in ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[8, 3].Value = Sch80DeductAmtDtlsJson13.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson14 in ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[9, 3].Value = Sch80DeductAmtDtlsJson14.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		if (!Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls))
		{
			foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtlsJson15 in ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[10, 3].Value = Sch80DeductAmtDtlsJson15.DeductAmountSec80;
				i = checked(i + 1);
			}
		}
		// Row 11 holds the north-east subtotal and row 12 the overall 80-IC total; both are
		// written even when no detail entries were found.
		spr80ICIE_Sheet1.Cells[11, 3].Value = ITR3.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast;
		spr80ICIE_Sheet1.Cells[12, 3].Value = ITR3.Schedule80_IC.TotSchedule80_IC;
	}

	/// <summary>
	/// Fills column 3 of the AMT grid and the AMT credit grid. Header and total rows sit at fixed
	/// positions, and the per-year credit rows start at row 7.
	/// </summary>
	private void ImportScheduleAMT(ref ITR3JSon ITR3)
	{
		if (!Information.IsNothing(ITR3.ScheduleAMT))
		{
			// Row 1 of the AMT grid is not written; the adjustments fill rows 2 to 5 and the
			// adjusted incomes and tax fill rows 6 to 9.
			sprSCHAMT_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.TotalIncItem11);
			sprSCHAMT_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustmentSec115JC.DeductClaimSec6A);
			sprSCHAMT_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustmentSec115JC.DeductClaimSec10AA);
			sprSCHAMT_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustmentSec115JC.DeductClaimSec35AD);
			sprSCHAMT_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustmentSec115JC.Total);
			sprSCHAMT_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustedUnderSec115JC);
			sprSCHAMT_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustedUnderSec115JCIFSC);
			sprSCHAMT_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustedUnderSec115JCOther);
			sprSCHAMT_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.TaxPayableUnderSec115JC);
		}
		// The AMT change handler runs even when ScheduleAMT was absent and nothing was written
		// above.
		sprSCHAMT_Change(null, null);
		sprSchAMTC16_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxSection115JC);
		sprSchAMTC16_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxOthProvisions);
		sprSchAMTC16_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.AmtTaxCreditAvailable);
		if (!Information.IsNothing(ITR3.ScheduleAMTC.ScheduleAMTCDtls))
		{
			// Per-year credit rows begin at row 7; for example, three entries fill rows 7, 8 and
			// 9.
			short num = 7;
			foreach (ScheduleAMTCDtlsJson scheduleAMTCDtlsJson in ITR3.ScheduleAMTC.ScheduleAMTCDtls)
			{
				// Count stays the same throughout the loop while RowCount grows, so rows are added
				// only until RowCount exceeds Count plus one. For example, with 25 entries and 24
				// rows, the first three passes each add a row, ending at 27.
				if (ITR3.ScheduleAMTC.ScheduleAMTCDtls.Count >= checked(sprSchAMTC16_Sheet1.RowCount - 1))
				{
					// Both locals refer to the same sheet; the net effect is RowCount increasing
					// by one, with checked arithmetic.
					SheetView sprSchAMTC16_Sheet = sprSchAMTC16_Sheet1;
					SheetView sheetView = sprSchAMTC16_Sheet;
					sprSchAMTC16_Sheet.RowCount = checked(sheetView.RowCount + 1);
				}
				sprSchAMTC16_Sheet1.Cells[num, 0].Text = scheduleAMTCDtlsJson.AssYr;
				sprSchAMTC16_Sheet1.Cells[num, 1].Text = Conversions.ToString(scheduleAMTCDtlsJson.AmtCreditFwd);
				sprSchAMTC16_Sheet1.Cells[num, 2].Text = Conversions.ToString(scheduleAMTCDtlsJson.AmtCreditSetOfEy);
				sprSchAMTC16_Sheet1.Cells[num, 3].Text = Conversions.ToString(scheduleAMTCDtlsJson.AmtCreditBalBroughtFwd);
				sprSchAMTC16_Sheet1.Cells[num, 4].Text = Conversions.ToString(scheduleAMTCDtlsJson.AmtCreditUtilized);
				sprSchAMTC16_Sheet1.Cells[num, 5].Text = Conversions.ToString(scheduleAMTCDtlsJson.BalAmtCreditCarryFwd);
				// num is a short, so the checked cast throws OverflowException past 32767 rather
				// than wrapping.
				num = checked((short)(num + 1));
			}
		}
		// The current-year and total rows 19 to 22 are fixed positions, written after the per-year
		// rows whatever their count.
		sprSchAMTC16_Sheet1.Cells[19, 1].Text = Conversions.ToString(ITR3.ScheduleAMTC.CurrYrAmtCreditFwd);
		sprSchAMTC16_Sheet1.Cells[19, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.CurrYrCreditCarryFwd);
		sprSchAMTC16_Sheet1.Cells[20, 1].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotAMTGross);
		sprSchAMTC16_Sheet1.Cells[20, 2].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotSetOffEys);
		sprSchAMTC16_Sheet1.Cells[20, 3].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotBalBF);
		sprSchAMTC16_Sheet1.Cells[20, 4].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotAmtCreditUtilisedCY);
		sprSchAMTC16_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotBalAMTCreditCF);
		sprSchAMTC16_Sheet1.Cells[21, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxSection115JD);
		sprSchAMTC16_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.AmtLiabilityAvailable);
	}

	/// <summary>
	/// Writes each science-research or rural-development donation to its own 80GGA grid row,
	/// starting at row 0.
	/// </summary>
	private void ImportSchedule80GGA(ref ITR3JSon ITR3)
	{
		if (!Information.IsNothing(ITR3.Schedule80GGA) && !Information.IsNothing(ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
		{
			short num = 0;
			foreach (DonationDtlsSciRsrchRuralDevJson donationDtlsSciRsrchRuralDevJson in ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
			{
				// Growing whenever num reaches the last row keeps one empty row below the data.
				// For example, with RowCount 3, entries 0 and 1 fit; entry 2 meets 2 >= 2, so
				// RowCount becomes 4 before row 2 is filled.
				if (num >= checked(spr80GGA_Sheet1.RowCount - 1))
				{
					SheetView spr80GGA_Sheet = spr80GGA_Sheet1;
					SheetView sheetView = spr80GGA_Sheet;
					spr80GGA_Sheet.RowCount = checked(sheetView.RowCount + 1);
				}
				// The clause is stored through Value, while the other columns are set as display
				// text.
				spr80GGA_Sheet1.Cells[num, 0].Value = donationDtlsSciRsrchRuralDevJson.RelevantClauseUndrDedClaimed;
				spr80GGA_Sheet1.Cells[num, 1].Text = donationDtlsSciRsrchRuralDevJson.NameOfDonee;
				spr80GGA_Sheet1.Cells[num, 2].Text = donationDtlsSciRsrchRuralDevJson.AddressDetail.AddrDetail;
				spr80GGA_Sheet1.Cells[num, 3].Text = donationDtlsSciRsrchRuralDevJson.AddressDetail.CityOrTownOrDistrict;
				// The state code is turned into display text by TPITRMod1.DecodeState before it is
				// shown.
				spr80GGA_Sheet1.Cells[num, 4].Text = TPITRMod1.DecodeState(donationDtlsSciRsrchRuralDevJson.AddressDetail.StateCode);
				spr80GGA_Sheet1.Cells[num, 5].Text = Conversions.ToString(donationDtlsSciRsrchRuralDevJson.AddressDetail.PinCode);
				spr80GGA_Sheet1.Cells[num, 6].Text = donationDtlsSciRsrchRuralDevJson.DoneePAN;
				spr80GGA_Sheet1.Cells[num, 7].Text = Conversions.ToString(donationDtlsSciRsrchRuralDevJson.DonationAmtCash);
				spr80GGA_Sheet1.Cells[num, 8].Text = Conversions.ToString(donationDtlsSciRsrchRuralDevJson.DonationAmtOtherMode);
				spr80GGA_Sheet1.Cells[num, 9].Text = Conversions.ToString(donationDtlsSciRsrchRuralDevJson.DonationAmt);
				spr80GGA_Sheet1.Cells[num, 10].Text = Conversions.ToString(donationDtlsSciRsrchRuralDevJson.EligibleDonationAmt);
				// The checked short increment throws OverflowException rather than wrapping if the
				// count passes 32767.
				num = checked((short)(num + 1));
			}
		}
		// The 80GGA change handler runs even when there was no schedule or list to import.
		spr80GGA_Change(null, null);
	}
}
