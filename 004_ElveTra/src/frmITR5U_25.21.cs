/*
 * Copies one schedule of an ITR5 return object into this form: a text flag sets the CBBFLAEditFlag
 * checkbox, and numeric fields fill a fixed grid on sprSetoffBfLosses_Sheet1, with one row per
 * income category and one value per column. ImportScheduleBFLA runs in a single pass and keeps no
 * state of its own. It writes straight into controls that belong to the rest of the frmITR5U_25
 * partial class, so those controls and the sheet's row and column layout must already exist when
 * it is called. Values are only written, never read back, so any cell this method skips keeps
 * whatever the sheet held before.
 */
using System.Xml.Serialization;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Fills the checkbox and the spreadsheet from ITR5.ScheduleBFLA. In every category row,
        /// columns 1 to 5 take IncOfCurYrUndHeadFromCYLA, BFlossPrevYrUndSameHeadSetoff,
        /// BFUnabsorbedDeprSetoff, BFAllUs35Cl4Setoff and IncOfCurYrAfterSetOffBFLosses, in that
        /// order. Column 0 is never written here. Adding a category means adding a row that follows
        /// the same five-column pattern at the matching sheet row.
        /// </summary>
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // Passing false to CompareString gives a binary, case-sensitive comparison, so only an
            // exact "Y" checks the box and "y" or any other text clears it. In Visual Basic string
            // comparison a null string counts as empty, so a missing flag also clears the box.
            if (Operators.CompareString(ITR5.ScheduleBFLA.BFLAEditFlag, Conversions.ToString('Y'), false) == 0)
            {
                CBBFLAEditFlag.Checked = true;
            }
            else
            {
                CBBFLAEditFlag.Checked = false;
            }
            // When ScheduleBFLA is absent, no cell of the sheet is touched, and values from an
            // earlier load stay on screen.
            if (!Information.IsNothing(ITR5.ScheduleBFLA))
            {
                // i is the sheet row index. Each block below sets it to a fixed row before
                // writing, so the order of categories here must match the row layout of
                // sprSetoffBfLosses_Sheet1.
                short i = 0;
                // Conversion.Val reads the leading number from the value's text and returns a
                // Double. A blank value shows as 0, "1500abc" shows as 1500, and "1,500" shows as
                // 1 because Val stops at the comma. No exception is raised for non-numeric text;
                // it simply becomes 0.
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                // Row 1 takes BusProfExclSpecProf with the same column order as row 0. Like every
                // row up to 12, its sub-object is read directly from ScheduleBFLA with no separate
                // null check.
                i = 1;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                // Rows 2 and 3 take SpeculationIncome and SpecifiedBusIncome, each with the same
                // five columns.
                i = 2;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                i = 3;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                // Rows 4 to 10 take STCG15Per, STCG30Per, STCGAppRate, STCGDTAARate, LTCG10Per,
                // LTCG20Per and LTCGDTAARate, one per row in the order written.
                i = 4;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                i = 5;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                i = 6;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                i = 7;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                i = 8;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                i = 9;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                i = 10;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                // Row 11 takes OthSrcExclRaceHorse but skips column 2, so its
                // BFlossPrevYrUndSameHeadSetoff cell keeps whatever value the sheet already had.
                i = 11;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                // Row 12 takes ProfitFrmRaceHorse and writes all five columns.
                i = 12;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                // Rows 13 to 15 are optional in the object. Each block checks its sub-object
                // first, and when that sub-object is null the row's cells are left unchanged
                // rather than cleared.
                i = 13;
                if (!Information.IsNothing(ITR5.ScheduleBFLA.IncOSDTAA))
                {
                    // Like row 11, row 13 (IncOSDTAA) writes columns 1, 3, 4 and 5 only, leaving
                    // column 2 as it was.
                    sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }
                i = 14;
                // Row 14 is written from STCG20Per only when that sub-object is present, and then
                // fills all five columns.
                if (!Information.IsNothing(ITR5.ScheduleBFLA.STCG20Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }
                i = 15;
                // Row 15 is written from LTCG12_5Per only when that sub-object is present, and
                // then fills all five columns.
                if (!Information.IsNothing(ITR5.ScheduleBFLA.LTCG12_5Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }
                // Row 16 holds the totals from TotalBFLossSetOff and fills only columns 3 to 5, so
                // columns 1 and 2 of this row are never written here.
                i = 16;
                // TotBFLossSetoff, TotUnabsorbedDeprSetoff and TotAllUs35cl4Setoff go to columns
                // 3, 4 and 5 in that order. A maintainer changing the layout should check these
                // against the category columns, because this row is placed independently of the
                // five-column pattern above.
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff);
                // Row 17 carries a single value.
                i = 17;
                // IncomeOfCurrYrAftCYLABFLA goes in column 5, the same column that holds
                // IncOfCurYrAfterSetOffBFLosses in each category row. Its other cells are left as
                // they were.
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
            }
        }
    }
}
