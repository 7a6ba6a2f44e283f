/*
 * Fills the ScheduleCYLA section of an ITR7 JSON object from the current-year set-off grid on this
 * form. GenerateScheduleCYLA walks the grid's rows from first to last, and a switch on the row
 * index decides which sub-object that row fills. Rows with no case, such as 14 or any index past
 * 16, are passed over with no effect. Each cell is read through Conversion.Val, Math.Round and a
 * checked cast to long, so the grid's text becomes whole numbers. The grid must already hold these
 * rows at these positions and columns before the call, since the code reads by index and checks no
 * labels.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using static BriteRex.API21.ITR7U_24MainJson;

namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{
		/// <summary>
		/// Rebuilds ITR7.ScheduleCYLA on every call. ITR7 is passed by ref, so the new schedule is
		/// written through to the caller's variable. Columns keep one meaning across rows: 1 is
		/// income under the head, 2, 3 and 4 hold the three kinds of loss set off, and 5 is income
		/// after set-off. Each row reads only the columns its JSON object has fields for.
		/// </summary>
		private void GenerateScheduleCYLA(ref ITR7Json ITR7)
		{
			// Inside checked, the short cast throws OverflowException if RowCount is above 32768.
			// A rounded cell value outside the range of long also throws when cast to long,
			// instead of wrapping.
			checked
			{
				// The whole schedule is replaced first. A grid row that is missing or unmatched
				// therefore leaves its property as the new ScheduleCYLAJson created it, and no
				// value from an earlier call is kept.
				ITR7.ScheduleCYLA = new ITR7Json.ScheduleCYLAJson();
				// lastRow is the highest valid row index. With zero rows it is -1, the loop body
				// never runs, and ScheduleCYLA stays the fresh object from the line above.
				short lastRow = (short)((int)this.sprCurrYearSetoff_Sheet1.RowCount - 1);
				short row = 0;
				// Each row from 0 through lastRow is visited once. Every case writes a different
				// property, so the order of the rows does not change the result.
				while ((int)row <= (int)lastRow)
				{
					// The row index alone selects the target. Row 0 holds current-year loss
					// totals, rows 1 to 13 each hold one income head, and rows 15 and 16 hold
					// set-off totals and remaining balances.
					switch ((int)row)
					{
					// Row 0 holds only the three loss columns, 2 to 4. Its columns 1 and 5 are not
					// read.
					case 0:
						ITR7.ScheduleCYLA.TotalCurYr = new ITR7Json.ScheduleCYLAJson.TotalCurYrJson();
						// Conversion.Val reads the leading number of the cell's text, so "1234.5"
						// gives 1234.5. Math.Round then turns it into 1234, because by default it
						// rounds halves to the even neighbour, while 1235.5 becomes 1236. Text
						// that does not start with a number yields 0.
						ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						break;
					// The house-property row skips column 2, which is the column for its own kind
					// of loss. It reads columns 1, 3, 4 and 5.
					case 1:
						// Both HP and its IncCYLA are created here, so the assignments below have
						// an object to write into.
						ITR7.ScheduleCYLA.HP = new ITR7Json.ScheduleCYLAJson.HPJson();
						ITR7.ScheduleCYLA.HP.IncCYLA = new ITR7Json.ScheduleCYLAJson.HPIncCYLAJson();
						ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					// Rows 2, 3 and 4 share the same BusIncCYLAJson shape. Each skips column 3,
					// the business-loss column, and reads 1, 2, 4 and 5.
					case 2:
						ITR7.ScheduleCYLA.BusProfExclSpecProf = new ITR7Json.ScheduleCYLAJson.BusProfExclSpecProfJson();
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA = new ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					case 3:
						// This block fills the same four fields as row 2, from the same columns,
						// but under SpeculationIncome.
						ITR7.ScheduleCYLA.SpeculationIncome = new ITR7Json.ScheduleCYLAJson.SpeculationIncomeJson();
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA = new ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					case 4:
						// This block fills the same four fields again, under SpecifiedBusIncome.
						ITR7.ScheduleCYLA.SpecifiedBusIncome = new ITR7Json.ScheduleCYLAJson.SpecifiedBusIncomeJson();
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA = new ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					// Rows 5 to 11 read all five columns into an IncCYLAJson. Rows 5 to 8 wrap it
					// in STCGJson, and rows 9 to 11 wrap it in LTCGJson. Apart from the property
					// they set, these cases differ in nothing.
					case 5:
						ITR7.ScheduleCYLA.STCG15Per = new ITR7Json.ScheduleCYLAJson.STCGJson();
						ITR7.ScheduleCYLA.STCG15Per.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					case 6:
						// This block has the same layout as row 5 and stores it under STCG30Per.
						ITR7.ScheduleCYLA.STCG30Per = new ITR7Json.ScheduleCYLAJson.STCGJson();
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					case 7:
						// This block has the same layout and stores it under STCGAppRate.
						ITR7.ScheduleCYLA.STCGAppRate = new ITR7Json.ScheduleCYLAJson.STCGJson();
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					case 8:
						// This block has the same layout and stores it under STCGDTAARate.
						ITR7.ScheduleCYLA.STCGDTAARate = new ITR7Json.ScheduleCYLAJson.STCGJson();
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					case 9:
						// The first of the three rows that use the LTCGJson wrapper. It still
						// reads all five columns.
						ITR7.ScheduleCYLA.LTCG10Per = new ITR7Json.ScheduleCYLAJson.LTCGJson();
						ITR7.ScheduleCYLA.LTCG10Per.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					case 10:
						// This block has the same layout as row 9 and stores it under LTCG20Per.
						ITR7.ScheduleCYLA.LTCG20Per = new ITR7Json.ScheduleCYLAJson.LTCGJson();
						ITR7.ScheduleCYLA.LTCG20Per.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					case 11:
						// This block has the same layout and stores it under LTCGDTAARate.
						ITR7.ScheduleCYLA.LTCGDTAARate = new ITR7Json.ScheduleCYLAJson.LTCGJson();
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					// Row 12 uses its own OSIncCYLAJson type. It skips column 4, the other-source
					// loss column, and reads 1, 2, 3 and 5.
					case 12:
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery = new ITR7Json.ScheduleCYLAJson.OthSrcExclRaceHorseLotteryJson();
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA = new ITR7Json.ScheduleCYLAJson.OSIncCYLAJson();
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					// Row 13 reads all five columns, like rows 5 to 11, into the shared
					// IncCYLAJson type.
					case 13:
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse = new ITR7Json.ScheduleCYLAJson.ProfitFrmRaceHorseJson();
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 1].Value));
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 5].Value));
						break;
					// There is no case for 14, so that grid row is never exported and the totals
					// resume at 15.
					case 15:
						// Row 15 carries the totals of each loss column that was set off, read
						// from columns 2 to 4 only.
						ITR7.ScheduleCYLA.TotalLossSetOff = new ITR7Json.ScheduleCYLAJson.TotalLossSetOffJson();
						ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						break;
					case 16:
						// Row 16 carries the balance left in each loss column after set-off, again
						// from columns 2 to 4. This is the last row mapped, so any row after it is
						// visited but changes nothing.
						ITR7.ScheduleCYLA.LossRemAftSetOff = new ITR7Json.ScheduleCYLAJson.LossRemAftSetOffJson();
						ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 2].Value));
						ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 3].Value));
						ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff = (long)Math.Round(Conversion.Val(this.sprCurrYearSetoff_Sheet1.Cells[(int)row, 4].Value));
						break;
					}
					// row advances under checked, so every index up to lastRow is reached whether
					// or not it has a case.
					row += 1;
				}
			}
		}
	}
}
