/*
 * Loads the current-year loss set-off schedule of a parsed ITR6 return into the form. A checkbox
 * mirrors the schedule's edit flag, and a grid sheet receives one figure per cell. The work is a
 * single pass over the ScheduleCYLA object, with each income head written to a fixed row and each
 * kind of figure to a fixed column. Changing a row or column number here moves that figure
 * elsewhere in the grid. Every value passes through Conversion.Val and back to text, and any null
 * part is skipped, so its cells keep the text they already held.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_24MainJson;

namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Takes the parsed return by reference but only reads it. It writes to CBCYLAEditFlag and
		/// sprCurrYearSetoff_Sheet1 and returns nothing. No cells are cleared first, so loading a
		/// return that lacks a head or a figure leaves that cell's earlier text in place. A blank
		/// grid therefore has to be reset before this method is called.
		/// </summary>
		private void ImportScheduleCYLA(ref ITRJSon.ITR6JSon ITR6)
		{
			// Set the value of the CY Loss Edit Flag checkbox
			if (ITR6.ScheduleCYLA != null && ITR6.ScheduleCYLA.CYLAEditFlag == "Y")
			{
				// The test is an exact, case-sensitive string match, so "y", " Y" or a null flag
				// all leave the box unchecked.
				CBCYLAEditFlag.Checked = true;
			}
			else
			{
				// Reached both when the flag is anything other than "Y" and when ScheduleCYLA is
				// missing entirely, so the box is always set one way or the other and never keeps
				// a value from an earlier load.
				CBCYLAEditFlag.Checked = false;
			}

			// When ScheduleCYLA is null the method ends here, and no grid cell is touched.
			if (Information.IsNothing(ITR6.ScheduleCYLA) == false)
			{
				if (Information.IsNothing(ITR6.ScheduleCYLA.TotalCurYr) == false)
				{
					// Row 0 holds the current year's loss totals before any set-off, in columns 2,
					// 3 and 4 only; column 1 of this row is never written. Conversion.Val reads a
					// leading number from text and gives 0 for empty or non-numeric input, so
					// "2500" becomes 2500, "abc" becomes 0, and the cell shows "0" rather than
					// staying blank.
					sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
					// As a trace, a TotBusLoss of 1500 is read by Val as the Double 1500 and
					// written back to the cell as the text "1500".
					sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotBusLoss));
					sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
				}

				// i is only a row index, reassigned to a literal before each head, so a head that
				// is skipped does not shift the rows after it. Rows 1 to 15 each hold one head.
				// Column 1 takes IncOfCurYrUnderThatHead, columns 2, 3 and 4 take the
				// HPlossCurYrSetoff, BusLossSetoff and OthSrcLossNoRaceHorseSetoff figures, and
				// column 5 takes IncOfCurYrAfterSetOff.
				short i = 1;
				// Information about current year losses

				if (Information.IsNothing(ITR6.ScheduleCYLA.HP) == false)
				{
					// The HP row writes columns 1, 3, 4 and 5 but not column 2, so that cell keeps
					// its existing text. Only the head object is null-checked here and in every
					// row below; its IncCYLA member is read directly, so a head present without
					// IncCYLA raises a NullReferenceException.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 2;

				if (Information.IsNothing(ITR6.ScheduleCYLA.BusProfExclSpecProf) == false)
				{
					// Rows 2 to 5 (BusProfExclSpecProf, ProfGainUs115B, SpeculationIncome,
					// SpecifiedBusIncome) skip column 3, the BusLossSetoff column, which keeps
					// whatever it held before.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 3;

				if (Information.IsNothing(ITR6.ScheduleCYLA.ProfGainUs115B) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 4;

				if (Information.IsNothing(ITR6.ScheduleCYLA.SpeculationIncome) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 5;

				if (Information.IsNothing(ITR6.ScheduleCYLA.SpecifiedBusIncome) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 6;

				if (Information.IsNothing(ITR6.ScheduleCYLA.STCG15Per) == false)
				{
					// From row 6 through row 12 every head writes all five columns, 1 to 5.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 7;

				if (Information.IsNothing(ITR6.ScheduleCYLA.STCG30Per) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 8;

				if (Information.IsNothing(ITR6.ScheduleCYLA.STCGAppRate) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 9;

				if (Information.IsNothing(ITR6.ScheduleCYLA.STCGDTAARate) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 10;

				if (Information.IsNothing(ITR6.ScheduleCYLA.LTCG10Per) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 11;

				if (Information.IsNothing(ITR6.ScheduleCYLA.LTCG20Per) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 12;

				if (Information.IsNothing(ITR6.ScheduleCYLA.LTCGDTAARate) == false)
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 13;

				if (Information.IsNothing(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery) == false)
				{
					// Row 13 skips column 4, the OthSrcLossNoRaceHorseSetoff column. It is the
					// only head row where that cell is left as it was.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 14;

				if (Information.IsNothing(ITR6.ScheduleCYLA.ProfitFrmRaceHorse) == false)
				{
					// Rows 14 and 15 again write all five columns, like rows 6 to 12.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff));
				}
				i = 15;

				if (Information.IsNothing(ITR6.ScheduleCYLA.IncOSDTAA) == false)
				{
					// Row 15 is the last head row. The totals below use the fixed row numbers 16
					// and 17 rather than i, so inserting a head row means renumbering those
					// literals as well.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff));
				}

				// Total loss set off in current year

				if (Information.IsNothing(ITR6.ScheduleCYLA.TotalLossSetOff) == false)
				{
					// Row 16 holds the totals set off, again only in columns 2 to 4; columns 1 and
					// 5 of this row are not written.
					sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[16, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
				}

				// Set loss remaining after set off

				if (Information.IsNothing(ITR6.ScheduleCYLA.LossRemAftSetOff) == false)
				{
					// Row 17 holds the balances left after set-off in the same three columns. Each
					// block is guarded on its own, so a return with TotalLossSetOff but no
					// LossRemAftSetOff fills row 16 and leaves row 17 unchanged.
					sprCurrYearSetoff_Sheet1.Cells[17, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
					sprCurrYearSetoff_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
					sprCurrYearSetoff_Sheet1.Cells[17, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
				}
			}
		}
	}
}
