/*
 * Copies the ScheduleBFLA part of an ITR6 JSON object into the CBBFLAEditFlag checkbox and the
 * grid sprSetoffBfLosses_Sheet1. The load runs one way only, from the object to the form. Each
 * income section of the schedule owns one fixed grid row, and the five IncBFLA amounts of that
 * section go to columns 1 to 5 in the same order on every full row. Every amount passes through
 * Conversion.Val, so the cells receive doubles rather than the strings held in the object.
 * Sections that are tested for null are skipped when absent, and their rows keep whatever they
 * held before the call.
 */
using System.Windows.Forms;
using BriteRex.API21;
using System.Data.SqlClient;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.CalcEngine;
using System.Data.Odbc;
using MySql.Data.MySqlClient;
using System.Linq.Expressions;
using System.Runtime.ExceptionServices;
using Microsoft.VisualBasic;
namespace ElveTra
{
	public partial class frmITR6_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// The body only reads from ITR6 and never assigns to the parameter. Row indexes written
		/// here reach 18 and column indexes reach 5. Column 0 is never written by this method.
		/// </summary>
		private void ImportScheduleBFLA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// When the whole schedule is null the method does nothing at all, so neither the
			// checkbox nor any cell is reset from an earlier load.
			if (!Information.IsNothing(ITR6.ScheduleBFLA))
			{
				// Only the exact string "Y" checks the box. "y", an empty string or null all clear
				// it, because C# string equality is ordinal and case-sensitive and returns false
				// against null.
				if (ITR6.ScheduleBFLA.BFLAEditFlag == "Y")
					CBBFLAEditFlag.Checked = true;
				else
					CBBFLAEditFlag.Checked = false;

				// i is just the target row for the next block of writes. It is set to a constant
				// before each block rather than incremented, so the row layout can be read
				// straight from these assignments.
				short i;

				// Rows 0 and 1 come from HP and BusProfExclSpecProf, which are dereferenced
				// without a null test. Both sections, and their IncBFLA children, must exist
				// whenever ScheduleBFLA does, or a NullReferenceException stops the load partway
				// and leaves later rows unfilled.
				i = 0;
				// Conversion.Val reads the leading numeric part of its text and returns a double.
				// For example, "1500" gives 1500, "12.5abc" gives 12.5 and "abc" gives 0. A comma
				// ends the scan, so "1,500" yields 1.
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				i = 1;
				// The business row uses the same five-field-to-five-column order as row 0.
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

				// Row 2 is never written by this method and keeps any value it already had.
				// Speculation income goes to row 3.
				i = 3;
				// Only the section object is tested here. Its IncBFLA child is dereferenced
				// directly, so a present section with a null IncBFLA still throws.
				if (!Information.IsNothing(ITR6.ScheduleBFLA.SpeculationIncome))
				{
					this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}



				// Row 4 follows the same optional pattern. When SpecifiedBusIncome is absent, row
				// 4 is not cleared, so loading one return after another can leave the earlier
				// figures showing.
				i = 4;
				if (!Information.IsNothing(ITR6.ScheduleBFLA.SpecifiedBusIncome))
				{
					this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}

				// Rows 5 through 12 read STCG15Per, STCG30Per, STCGAppRate, STCGDTAARate,
				// LTCG10Per, LTCG20Per, LTCGDTAARate and OthSrcExclRaceHorse with no null test.
				// Each of these eight sections and its IncBFLA must exist.
				i = 5;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				i = 6;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				i = 7;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				// Like the rows around it, this row is fixed by its constant. The grid's row order
				// is set here and not by the order of members in the schedule.
				i = 8;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				i = 9;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				i = 10;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				i = 11;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				// Rows 12 to 14 write columns 1, 3, 4 and 5 but not column 2.
				// BFlossPrevYrUndSameHeadSetoff is never read for these sections, and column 2 of
				// these rows keeps its earlier content.
				i = 12;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				i = 13;
				// Row 13 is optional and uses the same four-column pattern as row 12. It is left
				// untouched when ProfitFrmRaceHorse is null.
				if (!Information.IsNothing(ITR6.ScheduleBFLA.ProfitFrmRaceHorse))
				{
					this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}

				i = 14;
				// Row 14 is optional in the same way and also skips column 2.
				if (!Information.IsNothing(ITR6.ScheduleBFLA.IncOSDTAA))
				{
					this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}

				i = 15;
				// Rows 15 and 16 are optional full five-column rows placed after the other-sources
				// rows rather than beside rows 5 to 11. A section added later needs its own unused
				// index below the totals row or a shift of rows 17 and 18.
				if (!Information.IsNothing(ITR6.ScheduleBFLA.STCG20Per))
				{
					this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}

				i = 16;
				// As with every guarded section, a null LTCG12_5Per leaves row 16 exactly as it
				// was.
				if (!Information.IsNothing(ITR6.ScheduleBFLA.LTCG12_5Per))
				{
					this.sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff);
					this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
				}


				// Row 17 holds the three figures from TotalBFLossSetOff, which is read without a
				// null test. They go to columns 3, 4 and 5 in the order written here, and columns
				// 1 and 2 of this row are not written.
				i = 17;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff);

				// Row 18 takes a single value into column 5 only. It is read from
				// IncomeOfCurrYrAftCYLABFLA directly on ScheduleBFLA, not from an IncBFLA child,
				// so no sub-object has to exist for it.
				i = 18;
				this.sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR6.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);


			}

		}
	}
}
