/*
 * Copies the brought-forward loss set-off schedule from a deserialized ITR3 JSON object into a
 * FarPoint Spread grid on the form, with one grid row per income head. Each head is an optional
 * sub-object. Its IncBFLA figures pass through Conversion.Val and then Conversions.ToString, so
 * each cell receives text parsed from the source value. Rows are addressed by fixed position: 0
 * through 13 for the heads, then 14 and 15 for the two totals. The grid layout must therefore
 * already provide rows 0 to 15 and columns up to 5. A head missing from the JSON leaves its row
 * exactly as it was before the import.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;

namespace ElveTra;

public partial class frmITR3_26 : Form
{
	/// <summary>
	/// The method only reads from ITR3 and never assigns it, although it is passed by ref. All work
	/// happens inside the ScheduleBFLA branch, and column 0 of the grid is never written here.
	/// </summary>
	private void ImportScheduleBFLA(ref ITR3JSon ITR3)
	{
		// Information.IsNothing is true for a null reference, so a return without this schedule
		// leaves every cell of the grid unchanged.
		if (!Information.IsNothing(ITR3.ScheduleBFLA))
		{
			// Index is the grid row for the head being written. It is set to a literal before each
			// block rather than incremented, so deleting or reordering one block does not shift
			// the rows of the blocks after it.
			short Index = 0;
			// The Salary row fills only the opening income column 1 and the closing column 5, so
			// columns 2 to 4 of row 0 keep their earlier contents. Example: a value of 250000
			// becomes Val 250000.0 and then the cell text "250000".
			sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA));
			sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			// Unlike the Salary row, each following head is guarded by its own null test, so any
			// one of them may be absent without affecting the others.
			Index = 1;
			// Every full head block writes the same column layout. Column 1 is
			// IncOfCurYrUndHeadFromCYLA, 2 is BFlossPrevYrUndSameHeadSetoff, 3 is
			// BFUnabsorbedDeprSetoff, 4 is BFAllUs35Cl4Setoff, and 5 is
			// IncOfCurYrAfterSetOffBFLosses.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.HP))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				// Conversion.Val reads only the leading numeric part and yields 0 when there is
				// none. A blank field therefore shows as 0, and a value such as "1200abc" shows as
				// 1200.
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 2;
			// Row 2 holds BusProfExclSpecProf, with all five columns written in the standard
			// layout.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.BusProfExclSpecProf))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 3;
			// Row 3 holds SpeculativeInc, using the same five-column layout.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.SpeculativeInc))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 4;
			// Row 4 holds SpecifiedInc, again filling all five columns.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.SpecifiedInc))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 5;
			// Rows 5 to 8 take the short-term capital gain heads in the fixed order STCG20Per,
			// STCG30Per, STCGAppRate, STCGDTAARate. Each is guarded independently.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG20Per))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 6;
			// Row 6 holds STCG30Per. If it is absent, row 6 keeps its prior text even when rows 5
			// and 7 are refreshed.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG30Per))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 7;
			// Row 7 holds STCGAppRate.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.STCGAppRate))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 8;
			// Row 8 holds STCGDTAARate, the last of the short-term heads.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.STCGDTAARate))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 9;
			// Rows 9 and 10 take the long-term heads LTCG12_5Per and LTCGDTAARate in that order.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG12_5Per))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 10;
			// Row 10 holds LTCGDTAARate, filling all five columns.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCGDTAARate))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 11;
			// Row 11 leaves column 2 unwritten because this head's BFlossPrevYrUndSameHeadSetoff
			// is never read. That cell keeps whatever it held before the import.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.OthSrcExclRaceHorse))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 12;
			// Row 12 holds OthSrcRaceHorse and, unlike rows 11 and 13, also fills column 2.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.OthSrcRaceHorse))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			Index = 13;
			// Row 13 skips column 2 in the same way as row 11, writing only columns 1, 3, 4 and 5.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.IncOSDTAA))
			{
				sprSetoffBfLosses_Sheet1.Cells[Index, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[Index, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff));
				sprSetoffBfLosses_Sheet1.Cells[Index, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
			}
			// The total is guarded separately from the heads. When TotalBFLossSetOff is absent,
			// row 14 stays as it was even though the head rows were refreshed.
			if (!Information.IsNothing(ITR3.ScheduleBFLA.TotalBFLossSetOff))
			{
				// The totals are assigned to Value as the double returned by Val, not to Text as
				// the head rows are, so the grid holds them as numbers. Only column 2 of row 14 is
				// filled.
				sprSetoffBfLosses_Sheet1.Cells[14, 2].Value = Conversion.Val(ITR3.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
			}
			// IncomeOfCurrYrAftCYLABFLA is a direct field of the schedule rather than of a
			// sub-object, so it is written whenever the schedule exists. It goes to column 3 of
			// row 15, and a missing value shows as 0.
			sprSetoffBfLosses_Sheet1.Cells[15, 3].Value = Conversion.Val(ITR3.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
		}
	}
}
