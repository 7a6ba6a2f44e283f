/*
 * Copies deduction and alternate-minimum-tax figures from a parsed ITR3 JSON object into this
 * form's text box and FarPoint Spread sheets. Each method first tests a section with VB's
 * IsNothing. Only if the section is present does it read the section and write its amounts to
 * fixed cell coordinates. A repeating list is handled in one of two ways: its entries either all
 * go to one cell, so only the last one stays, or each entry gets its own row, with the sheet grown
 * one row at a time. The methods work only through the form's own controls and, in the 80-IC part,
 * a counter i that is not declared in these methods. They read the ITR3 object passed by ref but
 * never assign to it, and the 80GGA import ends by running that sheet's change handler directly.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

using static BriteRex.API21.ITR3_24MainJson.ITRJSon;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Fills the 80-IA text box and the 80-IB and 80-IC sheets. When a schedule object is
		/// Nothing, its whole block is skipped and those controls keep whatever they held before
		/// the call.
		/// </summary>
		private void ImportSchedule80IA(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IA) == true)))
			{
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls) == true)))
				{
					// Every pass overwrites the same text box, so only the last entry's amount
					// remains. With entries of 100 and 250 the box shows 250, and an empty list
					// leaves it unchanged.
					foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtls in ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
						txtSchedule80IA.Text = Conversions.ToString(Sch80DeductAmtDtls.DeductAmountSec80);
				}
			}
			
			if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IB) == true)))
			{
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls) == true)))
				{
					// Rows 1 to 4 of column 2 each take one sub-section. As with 80-IA, a list
					// with several entries leaves only the last entry's amount in its cell.
					foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtls in ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
						sprSch80IB_Sheet1.Cells[1, 2].Value = Sch80DeductAmtDtls.DeductAmountSec80;
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtls in ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
						sprSch80IB_Sheet1.Cells[2, 2].Value = Sch80DeductAmtDtls.DeductAmountSec80;
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtls in ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
						sprSch80IB_Sheet1.Cells[3, 2].Value = Sch80DeductAmtDtls.DeductAmountSec80;
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson Sch80DeductAmtDtls in ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
						sprSch80IB_Sheet1.Cells[4, 2].Value = Sch80DeductAmtDtls.DeductAmountSec80;
				}
				// The total is copied from the JSON rather than summed from rows 1 to 4. It is
				// written whenever Schedule80_IB exists, even if every sub-list was Nothing.
				sprSch80IB_Sheet1.Cells[5, 2].Value = ITR3.Schedule80_IB.TotSchedule80_IB;
			}

			if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC) == true)))
			{
				// Both the region object and its list are tested, so a region that is absent is
				// skipped and the remaining regions are still imported.
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInSikkim_Und) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[0, 3].Value = json.DeductAmountSec80;
						// i is not declared in this method, so the count it keeps lives on the
						// form beyond this call and runs across all nine region blocks. For
						// example, three Sikkim entries and two Assam entries add five. In the
						// checked context an overflow throws instead of wrapping.
						i = checked(i + 1);
					}
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInHimachalP_Und) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[1, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInUttaranchal_Und) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[2, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				// The north-east regions fill rows 4 to 10 of column 3; this method writes nothing
				// to row 3.
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[4, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[5, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[6, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[7, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[8, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[9, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				if (!((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls) == true)) && !((Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls) == true)))
				{
					foreach (Sch80DeductAmtDtlsJson json in ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[10, 3].Value = json.DeductAmountSec80;
						i = checked(i + 1);
					}
				}
				// Rows 11 and 12 take the north-east subtotal and the schedule total exactly as
				// the JSON gives them, not as sums of the rows above.
				spr80ICIE_Sheet1.Cells[11, 3].Value = ITR3.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast;
				spr80ICIE_Sheet1.Cells[12, 3].Value = ITR3.Schedule80_IC.TotSchedule80_IC;
			}
		}

		/// <summary>
		/// Fills the AMT sheet and the AMTC credit sheet. Every value goes in through Text after
		/// Conversions.ToString, so the cells hold the string form of the numbers.
		/// </summary>
		private void ImportScheduleAMT(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (!(Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleAMT) == true))
			{
				// Row 1 of column 3 is left untouched. Rows 2 to 5 hold the three section 115JC
				// deduction claims and their total.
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
			// The first three rows of column 5 hold the summary tax figures and the credit
			// available.
			sprSchAMTC16_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxSection115JC);
			sprSchAMTC16_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxOthProvisions);
			sprSchAMTC16_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.AmtTaxCreditAvailable);
			if (!(Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleAMTC.ScheduleAMTCDtls) == true))
			{
				// r is the target row and starts at 7, the first detail row. Because r is a short,
				// the checked increment throws if it passes 32767.
				short r;
				r = 7;
				foreach (ScheduleAMTCJSon.ScheduleAMTCDtlsJson ScheduleAMTCDtls in ITR3.ScheduleAMTC.ScheduleAMTCDtls)
				{
					// The test compares the whole list's count, not the current row, against the
					// sheet size, so each pass adds one row until RowCount reaches count + 2. With
					// RowCount 22 and 25 entries, the first five passes grow the sheet to 27. With
					// 3 entries, 3 >= 21 is false and no rows are added.
					if (ITR3.ScheduleAMTC.ScheduleAMTCDtls.Count >= checked(sprSchAMTC16_Sheet1.RowCount - 1))
					{
						sprSchAMTC16_Sheet1.RowCount = checked(sprSchAMTC16_Sheet1.RowCount + 1);
					}
					// Each entry fills one row across columns 0 to 5: the assessment year text
					// first, then the five credit amounts.
					sprSchAMTC16_Sheet1.Cells[r, 0].Text = ScheduleAMTCDtls.AssYr;
					sprSchAMTC16_Sheet1.Cells[r, 1].Text = Conversions.ToString(ScheduleAMTCDtls.AmtCreditFwd);
					sprSchAMTC16_Sheet1.Cells[r, 2].Text = Conversions.ToString(ScheduleAMTCDtls.AmtCreditSetOfEy);
					sprSchAMTC16_Sheet1.Cells[r, 3].Text = Conversions.ToString(ScheduleAMTCDtls.AmtCreditBalBroughtFwd);
					sprSchAMTC16_Sheet1.Cells[r, 4].Text = Conversions.ToString(ScheduleAMTCDtls.AmtCreditUtilized);
					sprSchAMTC16_Sheet1.Cells[r, 5].Text = Conversions.ToString(ScheduleAMTCDtls.BalAmtCreditCarryFwd);
					r = checked((short)(r + 1));
				}
			}
			// Rows 18 to 21 are summary cells at fixed coordinates. They are written after the
			// loop, whatever number of detail rows were filled.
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
		/// Lists 80GGA donations one per row from row 0 of spr80GGA, then runs the sheet's change
		/// handler.
		/// </summary>
		private void ImportSchedule80GGA(ref ITR3JSon ITR3)
		{
			if (!(Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80GGA) == true))
			{
				// k is the target row. It is a short and grows under checked arithmetic, so it
				// throws past 32767.
				short k;
				k = 0;
				if (!(Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev) == true))
				{
					foreach (Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson DonationDtlsSciRsrchRuralDev in ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
					{
						// A row is added whenever k reaches the last row, so one empty row always
						// stays below the newest entry, provided the sheet starts with at least
						// one row. With RowCount 3, k = 2 grows the sheet to 4 before row 2 is
						// written, leaving row 3 blank.
						if (k >= checked(spr80GGA_Sheet1.RowCount - 1))
						{
							spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
						}
						// Column 0 receives the clause through Value, so the cell holds the object
						// as given. The other columns are set through Text.
						spr80GGA_Sheet1.Cells[k, 0].Value = DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed;
						spr80GGA_Sheet1.Cells[k, 1].Text = DonationDtlsSciRsrchRuralDev.NameOfDonee;
						spr80GGA_Sheet1.Cells[k, 2].Text = DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail;
						spr80GGA_Sheet1.Cells[k, 3].Text = DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict;
						// The stored state code is shown as whatever TPITRMod1.DecodeState returns
						// for it, not as the raw code.
						spr80GGA_Sheet1.Cells[k, 4].Text = TPITRMod1.DecodeState(DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode);
						spr80GGA_Sheet1.Cells[k, 5].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode);
						spr80GGA_Sheet1.Cells[k, 6].Text = DonationDtlsSciRsrchRuralDev.DoneePAN;
						spr80GGA_Sheet1.Cells[k, 7].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDev.DonationAmtCash);
						spr80GGA_Sheet1.Cells[k, 8].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode);
						spr80GGA_Sheet1.Cells[k, 9].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDev.DonationAmt);
						spr80GGA_Sheet1.Cells[k, 10].Text = Conversions.ToString(DonationDtlsSciRsrchRuralDev.EligibleDonationAmt);
						k = checked((short)(k + 1));
					}
				}
			}
			// This call sits outside the Nothing check and passes null for both sender and event
			// arguments. It therefore runs even when Schedule80GGA is absent or its list is empty.
			spr80GGA_Change(null, null);
		}
	}
}
