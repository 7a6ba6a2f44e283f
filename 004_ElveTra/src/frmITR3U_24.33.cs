/*
 * Copies deduction and alternate-minimum-tax figures from an ITR3JSon object into the form's grids
 * and one text box. Each method reads one branch of the object passed by reference. It checks
 * selected parent sections for null and writes amounts to fixed row and column positions of a
 * particular sheet. For repeating detail lists, the Schedule80_IA, 80_IB and 80_IC imports write
 * every entry to one cell, so only the last entry's amount remains. The ScheduleAMTC and 80GGA
 * imports put entries on successive rows and add sheet rows as needed. The 80GGA import ends by
 * calling the grid's change handler.
 */
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3U_24 : System.Windows.Forms.Form
{
	/// <summary>
	/// Fills txtSchedule80IA and the 80-IB and 80-IC sheets from their schedules; a missing
	/// schedule leaves its controls as they were.
	/// </summary>
	private void ImportSchedule80IA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
	{
		// Both the schedule and its detail list must be present before looping; otherwise the text
		// box keeps its current text.
		if (ITR3.Schedule80_IA != null && ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls is not null)
		{
			// The text box is overwritten on each pass, so with entries of 100 then 250 it ends
			// showing "250".
			foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls1 in ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
				txtSchedule80IA.Text = Conversions.ToString(_Sch80DeductAmtDtls1.DeductAmountSec80);
		}

		// The four 80-IB lines go to rows 1 to 4 of column 2, and the schedule total goes to row
		// 5; row 0 is left untouched.
		if (ITR3.Schedule80_IB is not null)
		{
			// Assigned through Value rather than Text, so the cell gets the amount itself instead
			// of a converted string; later entries in the list replace earlier ones.
			if (ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls in ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
					sprSch80IB_Sheet1.Cells[1, 2].Value = _Sch80DeductAmtDtls.DeductAmountSec80;
			}

			if (ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls2 in ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
					sprSch80IB_Sheet1.Cells[2, 2].Value = _Sch80DeductAmtDtls2.DeductAmountSec80;
			}

			if (ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls3 in ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
					sprSch80IB_Sheet1.Cells[3, 2].Value = _Sch80DeductAmtDtls3.DeductAmountSec80;
			}

			if (ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls4 in ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
					sprSch80IB_Sheet1.Cells[4, 2].Value = _Sch80DeductAmtDtls4.DeductAmountSec80;
			}

			// The total is copied from the schedule as given and is not summed from rows 1 to 4
			// here, so it can differ from their sum if the source figures disagree.
			sprSch80IB_Sheet1.Cells[5, 2].Value = ITR3.Schedule80_IB.TotSchedule80_IB;
		}

		// The 80-IC amounts go to column 3: Sikkim, Himachal and Uttaranchal to rows 0 to 2, and
		// the north-east states to rows 4 to 10.
		if (ITR3.Schedule80_IC is not null)
		{
			if (ITR3.Schedule80_IC.DeductInSikkim_Und is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls5 in ITR3.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
				{
					// As in the 80-IB block, every entry writes the same cell, so the last amount
					// in the list is the one shown.
					spr80ICIE_Sheet1.Cells[0, 3].Value = _Sch80DeductAmtDtls5.DeductAmountSec80;
					i += 1;
				}
			}

			if (ITR3.Schedule80_IC.DeductInHimachalP_Und is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls6 in ITR3.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[1, 3].Value = _Sch80DeductAmtDtls6.DeductAmountSec80;
					i += 1;
				}
			}

			if (ITR3.Schedule80_IC.DeductInUttaranchal_Und is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls7 in ITR3.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[2, 3].Value = _Sch80DeductAmtDtls7.DeductAmountSec80;
					i += 1;
				}
			}

			// The north-east states start at row 4, so row 3 of column 3 is never written by this
			// method.
			if (ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls8 in ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[4, 3].Value = _Sch80DeductAmtDtls8.DeductAmountSec80;
					i += 1;
				}
			}

			if (ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls9 in ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[5, 3].Value = _Sch80DeductAmtDtls9.DeductAmountSec80;
					i += 1;
				}
			}

			if (ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls10 in ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[6, 3].Value = _Sch80DeductAmtDtls10.DeductAmountSec80;
					i += 1;
				}
			}

			if (ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls11 in ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[7, 3].Value = _Sch80DeductAmtDtls11.DeductAmountSec80;
					i += 1;
				}
			}

			if (ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls12 in ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[8, 3].Value = _Sch80DeductAmtDtls12.DeductAmountSec80;
					i += 1;
				}
			}

			if (ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls13 in ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[9, 3].Value = _Sch80DeductAmtDtls13.DeductAmountSec80;
					i += 1;
				}
			}

			if (ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Sch80DeductAmtDtlsJson _Sch80DeductAmtDtls14 in ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
				{
					spr80ICIE_Sheet1.Cells[10, 3].Value = _Sch80DeductAmtDtls14.DeductAmountSec80;
					i += 1;
				}
			}

			// The north-east subtotal goes to row 11 and the 80-IC total to row 12; both are taken
			// directly from the source object.
			spr80ICIE_Sheet1.Cells[11, 3].Value = ITR3.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast;
			spr80ICIE_Sheet1.Cells[12, 3].Value = ITR3.Schedule80_IC.TotSchedule80_IC;
		}
	}

	/// <summary>
	/// Writes ScheduleAMT values to column 3 of the AMT sheet, then ScheduleAMTC header, per-year
	/// and total values to the AMTC sheet.
	/// </summary>
	private void ImportScheduleAMT(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
	{
		// Rows 0 and 2 to 9 are written, and row 1 is skipped; every value is stored as text
		// through Conversions.ToString.
		if (ITR3.ScheduleAMT is not null)
		{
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

		// Runs outside the ScheduleAMT check, so ScheduleAMTC is read whether or not ScheduleAMT
		// is present.
		sprSchAMTC16_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxSection115JC);
		sprSchAMTC16_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxOthProvisions);
		sprSchAMTC16_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.AmtTaxCreditAvailable);
		if (ITR3.ScheduleAMTC.ScheduleAMTCDtls is not null)
		{
			// Per-year credit rows begin at row 7 and advance by one per entry, kept as a short.
			var loopTo = (short)7;
			foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleAMTCJSon.ScheduleAMTCDtlsJson _ScheduleAMTCDtls in ITR3.ScheduleAMTC.ScheduleAMTCDtls)
			{
				// The test compares the whole list's Count, not the current row, against RowCount
				// minus one. While Count stays at or above that bound, each pass adds one row:
				// with 25 entries and 20 rows, rows are added until RowCount reaches 27.
				if (ITR3.ScheduleAMTC.ScheduleAMTCDtls.Count >= (sprSchAMTC16_Sheet1.RowCount - 1))
				{
					var tempVar = sprSchAMTC16_Sheet1;
					tempVar.RowCount += 1;
				}

				// Columns 0 to 5 hold the assessment year and then the five credit amounts, in the
				// order read below.
				sprSchAMTC16_Sheet1.Cells[loopTo, 0].Text = _ScheduleAMTCDtls.AssYr;
				sprSchAMTC16_Sheet1.Cells[loopTo, 1].Text = Conversions.ToString(_ScheduleAMTCDtls.AmtCreditFwd);
				sprSchAMTC16_Sheet1.Cells[loopTo, 2].Text = Conversions.ToString(_ScheduleAMTCDtls.AmtCreditSetOfEy);
				sprSchAMTC16_Sheet1.Cells[loopTo, 3].Text = Conversions.ToString(_ScheduleAMTCDtls.AmtCreditBalBroughtFwd);
				sprSchAMTC16_Sheet1.Cells[loopTo, 4].Text = Conversions.ToString(_ScheduleAMTCDtls.AmtCreditUtilized);
				sprSchAMTC16_Sheet1.Cells[loopTo, 5].Text = Conversions.ToString(_ScheduleAMTCDtls.BalAmtCreditCarryFwd);
				loopTo = (short)(loopTo + 1);
			}
		}

		// Current-year and total figures go to fixed rows 18 to 21, whatever number of per-year
		// rows was written above.
		sprSchAMTC16_Sheet1.Cells[18, 1].Text = Conversions.ToString(ITR3.ScheduleAMTC.CurrYrAmtCreditFwd);
		sprSchAMTC16_Sheet1.Cells[18, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.CurrYrCreditCarryFwd);
		sprSchAMTC16_Sheet1.Cells[19, 1].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotAMTGross);
		sprSchAMTC16_Sheet1.Cells[19, 2].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotSetOffEys);
		sprSchAMTC16_Sheet1.Cells[19, 3].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotBalBF);
		sprSchAMTC16_Sheet1.Cells[19, 4].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotAmtCreditUtilisedCY);
		sprSchAMTC16_Sheet1.Cells[19, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotBalAMTCreditCF);
		sprSchAMTC16_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxSection115JD);
		sprSchAMTC16_Sheet1.Cells[21, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.AmtLiabilityAvailable);
	}

	/// <summary>
	/// Lists each 80GGA donation on its own row of spr80GGA_Sheet1, starting at row 0, with eleven
	/// columns per donation.
	/// </summary>
	private void ImportSchedule80GGA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
	{
		if (ITR3.Schedule80GGA is not null)
		{
			short loopTo = 0;
			if (ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev is not null)
			{
				foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson _DonationDtlsSciRsrchRuralDev in ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
				{
					// A row is added when the row about to be written is the sheet's last one, so
					// a spare row always stays below the data. With RowCount 3, rows 0 and 1 fit,
					// and writing row 2 first raises RowCount to 4.
					if (loopTo >= (spr80GGA_Sheet1.RowCount - 1))
					{
						var tempVar = spr80GGA_Sheet1;
						tempVar.RowCount += 1;
					}

					// The clause is assigned through Value, while the other ten columns are set as
					// Text.
					spr80GGA_Sheet1.Cells[loopTo, 0].Value = _DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed;
					spr80GGA_Sheet1.Cells[loopTo, 1].Text = _DonationDtlsSciRsrchRuralDev.NameOfDonee;
					spr80GGA_Sheet1.Cells[loopTo, 2].Text = _DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail;
					spr80GGA_Sheet1.Cells[loopTo, 3].Text = _DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict;
					// The state code is passed through TPITRMod1.DecodeState before it is stored
					// in column 4.
					spr80GGA_Sheet1.Cells[loopTo, 4].Text = TPITRMod1.DecodeState(_DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode);
					spr80GGA_Sheet1.Cells[loopTo, 5].Text = Conversions.ToString(_DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode);
					spr80GGA_Sheet1.Cells[loopTo, 6].Text = _DonationDtlsSciRsrchRuralDev.DoneePAN;
					spr80GGA_Sheet1.Cells[loopTo, 7].Text = Conversions.ToString(_DonationDtlsSciRsrchRuralDev.DonationAmtCash);
					spr80GGA_Sheet1.Cells[loopTo, 8].Text = Conversions.ToString(_DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode);
					spr80GGA_Sheet1.Cells[loopTo, 9].Text = Conversions.ToString(_DonationDtlsSciRsrchRuralDev.DonationAmt);
					spr80GGA_Sheet1.Cells[loopTo, 10].Text = Conversions.ToString(_DonationDtlsSciRsrchRuralDev.EligibleDonationAmt);
					loopTo = (short)(loopTo + 1);
				}
			}
		}

		// Called with null sender and arguments after the rows are filled, and also when
		// Schedule80GGA is absent and nothing was imported.
		spr80GGA_Change(null, null);
	}
}
