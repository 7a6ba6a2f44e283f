/*
 * Loads the brought-forward loss set-off schedule of an imported ITR5 JSON object into this form:
 * one checkbox and a FarPoint sheet of amounts. ImportScheduleBFLA reads ITR5.ScheduleBFLA and
 * writes each amount into a fixed cell of sprSetoffBfLosses_Sheet1, rows 0 to 17 and columns 1 to
 * 5. The layout of that sheet must therefore match these hard-coded indexes. The only state that
 * changes is the form's controls, and any cell the method skips keeps whatever it already held.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
namespace ElveTra
{
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// The body only reads from the ITR5 argument, even though it is passed by ref. The
		/// checkbox is set first and on its own, so it is updated even when the schedule turns out
		/// to be absent.
		/// </summary>
		private void ImportScheduleBFLA(ref ITR5_25MainJson.ITRJson.ITR5Json ITR5)
		{
			// CompareString with false does a binary, case-sensitive compare that returns 0 on a
			// match. If ScheduleBFLA or the flag is null, the ?. operator yields null, which
			// CompareString treats as an empty string. For example, "Y" gives 0 and checks the
			// box, while "y" or a missing schedule leaves it unchecked.
			if (Operators.CompareString(ITR5.ScheduleBFLA?.BFLAEditFlag, "Y", false) == 0)
			{
				CBBFLAEditFlag.Checked = true;
			}
			else
			{
				CBBFLAEditFlag.Checked = false;
			}

			// When the schedule is null, the whole grid is left untouched. Amounts from any
			// earlier load stay visible, and only the checkbox reflects the new data.
			if (false == Information.IsNothing(ITR5.ScheduleBFLA))
			{
				// intRow is a short that widens to int for the Cells indexer. It is reassigned
				// before each block, so every row index is fixed rather than counted.
				short intRow = 0;
				// Rows 0 to 12 each copy five fields from one section's IncBFLA into columns 1 to
				// 5, always in the same field order. These sections are not null-checked. If one
				// is null, a NullReferenceException stops the load, leaving earlier rows filled
				// and later rows unchanged. Conversion.Val turns each value into a Double; for a
				// string it reads the leading number, so "1500" gives 1500 and "12abc" gives 12.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 1;
				// Row 1 follows the same five-column pattern as row 0, taking its amounts from
				// BusProfExclSpecProf.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 2;
				// Row 2 is filled from SpeculationIncome, in the same column order.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 3;
				// Row 3 is filled from SpecifiedBusIncome.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 4;
				// Rows 4 to 7 hold the short-term sections, in the order STCG15Per, STCG30Per,
				// STCGAppRate and STCGDTAARate. STCG20Per is not among them; it is placed
				// separately in row 14.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 5;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 6;
				// STCGAppRate fills row 6, following the same pattern as the other rows.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 7;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 8;
				// Rows 8 to 10 hold LTCG10Per, LTCG20Per and LTCGDTAARate. LTCG12_5Per is placed
				// further down, in row 15.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 9;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 10;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 11;
				// Row 11 writes columns 1, 3, 4 and 5 but not column 2. Column 2 of this row keeps
				// whatever it held before.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 12;
				// Row 12, filled from ProfitFrmRaceHorse, writes all five columns, unlike row 11
				// just above it.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				intRow = 13;
				// Rows 13 to 15 are filled only when their section is present. An absent section
				// leaves that row exactly as it was rather than zeroing it. The parent
				// ScheduleBFLA is already known to be non-null at this point.
				if (false == Information.IsNothing(ITR5.ScheduleBFLA.IncOSDTAA))
				{
					// Like row 11, row 13 skips column 2.
					sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}

				intRow = 14;
				// Row 14 is reserved for STCG20Per. It is kept apart from the other short-term
				// rows 4 to 7 and is written only when that section exists.
				if (false == Information.IsNothing(ITR5.ScheduleBFLA.STCG20Per))
				{
					sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}

				intRow = 15;
				// Row 15 takes LTCG12_5Per, with all five columns, when that section exists.
				if (false == Information.IsNothing(ITR5.ScheduleBFLA.LTCG12_5Per))
				{
					sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff);
					sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}

				intRow = 16;
				// Row 16 takes the three schedule totals into columns 3, 4 and 5, in the order
				// TotBFLossSetoff, TotUnabsorbedDeprSetoff, TotAllUs35cl4Setoff. Columns 1 and 2
				// of this row are never written. TotalBFLossSetOff is not null-checked, so a
				// missing one throws here, after rows 0 to 15 are already filled.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff);

				intRow = 17;
				// The last row gets a single value in column 5, read directly from ScheduleBFLA
				// rather than from an IncBFLA block.
				sprSetoffBfLosses_Sheet1.Cells[intRow, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);

			}

		}

	}
}
