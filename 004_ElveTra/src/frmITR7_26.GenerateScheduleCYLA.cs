/*
 * Copies the current-year set-off grid sprCurrYearSetoff_Sheet1 into a newly built ScheduleCYLA
 * object on the ITR7 JSON model. GenerateScheduleCYLA walks the grid rows in order and uses the
 * row index alone to choose which property of ScheduleCYLA to create and fill. Rows 0 through 15
 * must therefore stay in the fixed order the switch expects. Every numeric cell goes through the
 * same chain: Conversion.Val to a double, Math.Round to a whole number, then a checked cast to
 * long. The sheet is only read; only the ITR7 argument is written.
 */
using System;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// ITR7 is passed by ref, so the caller's model holds the new ScheduleCYLA afterwards. Each
		/// nested section object is created only inside its own case, so a section whose row is not
		/// in the sheet is not created by this method.
		/// </summary>
		private void GenerateScheduleCYLA(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			// This replaces any ScheduleCYLA the model already held, so values from an earlier run
			// are never merged with the new ones. With an empty grid, the result is just this new
			// object with no section set here.
			ITR7.ScheduleCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson();

			short i;
			// RowCount - 1 is the last row index. With 0 rows EndI is -1 and the loop body never
			// runs. The checked cast throws OverflowException when RowCount - 1 exceeds
			// short.MaxValue (32767).
			short EndI = checked((short)(sprCurrYearSetoff_Sheet1.RowCount - 1));
			// Rows are visited top to bottom. Each case writes only its own property, so the
			// visiting order does not change the result.
			for (i = 0; i <= EndI; i = checked((short)(i + 1)))
			{
				// The row index alone selects the target section, and there is no default case, so
				// rows 16 and beyond are skipped. Inserting or reordering rows in the grid would
				// shift every later row into a different section.
				switch (i)
				{
					// Row 0 holds the loss totals and reads only columns 2, 3 and 4. Column 0 is
					// not read by any row in this method.
					case 0:
						// TotalCurYr has no IncCYLA child, so its three fields are set directly on
						// the object created here.
						ITR7.ScheduleCYLA.TotalCurYr = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.TotalCurYrJson();
						// Conversion.Val reads the leading number in the cell value, so empty text
						// gives 0 and "1250.5" gives 1250.5. Math.Round then rounds to the nearest
						// whole number, with ties going to the even neighbour: 1250.5 becomes 1250
						// and 1251.5 becomes 1252. Finally, the checked cast to long throws
						// OverflowException for values outside the long range.
						ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						break;
					// Row 1 fills HP.IncCYLA from columns 1, 3, 4 and 5; column 2 is not read for
					// this row. The wrapper and its child are created fresh on every call before
					// any field is assigned.
					case 1:
						ITR7.ScheduleCYLA.HP = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.HPJson();
						ITR7.ScheduleCYLA.HP.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.HPIncCYLAJson();
						// In every section row (1 to 13), column 1 feeds IncOfCurYrUnderThatHead
						// and column 5 feeds IncOfCurYrAfterSetOff. The columns in between carry
						// the set-off amounts.
						ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					// Rows 2, 3 and 4 share the BusIncCYLAJson child type and read columns 1, 2, 4
					// and 5. Column 3 is not read for these three rows.
					case 2:
						ITR7.ScheduleCYLA.BusProfExclSpecProf = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.BusProfExclSpecProfJson();
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					case 3:
						ITR7.ScheduleCYLA.SpeculationIncome = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.SpeculationIncomeJson();
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					case 4:
						ITR7.ScheduleCYLA.SpecifiedBusIncome = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.SpecifiedBusIncomeJson();
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					// Rows 5 through 8 each get their own STCGJson and IncCYLAJson instances, so
					// no two properties share an object. Each of these rows reads all of columns 1
					// to 5.
					case 5:
						ITR7.ScheduleCYLA.STCG20Per = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
						ITR7.ScheduleCYLA.STCG20Per.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					case 6:
						ITR7.ScheduleCYLA.STCG30Per = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					case 7:
						ITR7.ScheduleCYLA.STCGAppRate = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					case 8:
						ITR7.ScheduleCYLA.STCGDTAARate = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.STCGJson();
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					// Rows 9 and 10 use LTCGJson wrappers with the same IncCYLAJson child and the
					// same five-column mapping as rows 5 to 8.
					case 9:
						ITR7.ScheduleCYLA.LTCG12_5Per = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
						ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					case 10:
						ITR7.ScheduleCYLA.LTCGDTAARate = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.LTCGJson();
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					// Row 11 uses the OSIncCYLAJson child and reads columns 1, 2, 3 and 5, leaving
					// column 4 unread. Row 13 has the same column set.
					case 11:
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.OthSrcExclRaceHorseLotteryJson();
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.OSIncCYLAJson();
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					// Row 12 pairs ProfitFrmRaceHorseJson with the general IncCYLAJson child.
					// Unlike rows 11 and 13, it also reads column 4, giving all five columns.
					case 12:
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.ProfitFrmRaceHorseJson();
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					// Row 13 shares the OSIncCYLAJson child type with row 11, and its values come
					// from columns 1, 2, 3 and 5.
					case 13:
						ITR7.ScheduleCYLA.IncOSDTAA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.IncOSDTAAJson();
						ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.OSIncCYLAJson();
						ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 1].Value))));
						ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 5].Value))));
						break;
					// Row 14 fills TotalLossSetOff from columns 2, 3 and 4, the same columns row 0
					// uses. Nothing here compares these totals with the per-section amounts in
					// rows 1 to 13, so the model receives exactly what the grid shows.
					case 14:
						ITR7.ScheduleCYLA.TotalLossSetOff = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.TotalLossSetOffJson();
						ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						break;
					// Row 15 is the last row the switch handles. It fills LossRemAftSetOff from
					// columns 2, 3 and 4 only.
					case 15:
						ITR7.ScheduleCYLA.LossRemAftSetOff = new BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCYLAJson.LossRemAftSetOffJson();
						// A cell holding " -300.4" yields -300 here: Val skips the leading blank
						// and keeps the sign, and Math.Round drops the fraction below one half.
						ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 2].Value))));
						ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 3].Value))));
						ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff = checked((long)(Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[(int)(i), 4].Value))));
						break;
				}
			}
		}
	}
}
