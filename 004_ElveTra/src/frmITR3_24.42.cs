/*
 * Copies the brought-forward loss set-off schedule from a deserialized ITR3 JSON object into the
 * sprSetoffBfLosses spreadsheet grid on this form. ImportScheduleBFLA reads the object and writes
 * each income head's figures into a fixed row, filling columns 1 to 5 according to which fields
 * that head carries, then writes two total cells below them. Every figure passes through
 * Conversion.Val, so a value with no leading number becomes 0 and the grid never receives
 * non-numeric text. The row and column indexes are hard-coded, so the sheet must already have at
 * least 17 rows and 6 columns when this runs. Rows for heads that are absent from the JSON keep
 * whatever the grid held before.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.IO.Compression;
using BriteRex.API21;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;
using static BriteRex.API21.ITR3_24MainJson;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Newtonsoft.Json;
using Word = Microsoft.Office.Interop.Word;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Fills the set-off grid from ITR3.ScheduleBFLA, using one row per income head and one
        /// column per stage of the set-off. The parameter is only read here and is never
        /// reassigned, so the caller's object comes back unchanged. Column 1 takes
        /// IncOfCurYrUndHeadFromCYLA, column 2 BFlossPrevYrUndSameHeadSetoff, column 3
        /// BFUnabsorbedDeprSetoff, column 4 BFAllUs35Cl4Setoff and column 5
        /// IncOfCurYrAfterSetOffBFLosses, where each head provides them.
        /// </summary>
        private void ImportScheduleBFLA(ref ITR3JSon ITR3)
        {
            // When the whole schedule is null, nothing is written and every cell keeps its
            // previous content, including the total cells in rows 15 and 16.
            if (!Information.IsNothing(ITR3.ScheduleBFLA))
            {
                // Row 0 takes only columns 1 and 5 from the Salary head, so its cells in columns 2
                // to 4 are never touched by this import. Each value goes through Val and then
                // ToString, so a stored 150000 shows as the text "150000", and a value with no
                // leading number shows as "0".
                sprSetoffBfLosses_Sheet1.Cells[0, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                // Each head below is checked for null before its row is written, so a head missing
                // from the JSON leaves its row unchanged rather than failing.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.HP))
                {
                    // Row 1 holds the HP head and fills all five columns. For example, if its
                    // current-year income is 200000, its same-head loss set-off is 50000 and the
                    // later columns are 0, then cells 1 to 5 read "200000", "50000", "0", "0",
                    // "150000", with column 5 taken as stored and not recomputed here.
                    sprSetoffBfLosses_Sheet1.Cells[1, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[1, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[1, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[1, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 2 is the BusProfExclSpecProf head and uses the same five-column layout as
                // HP.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.BusProfExclSpecProf))
                {
                    sprSetoffBfLosses_Sheet1.Cells[2, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[2, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[2, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 3 is SpeculativeInc. The five cells for each head are written independently,
                // so one missing field yields "0" in its own cell only.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.SpeculativeInc))
                {
                    sprSetoffBfLosses_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[3, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 4 is SpecifiedInc, again with all five columns.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.SpecifiedInc))
                {
                    sprSetoffBfLosses_Sheet1.Cells[4, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Rows 5 to 8 carry the short-term capital gain heads in the order STCG15Per,
                // STCG30Per, STCGAppRate, STCGDTAARate, and this row order must match the grid's
                // row labels.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG15Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[5, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 6 is STCG30Per.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG30Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[6, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[6, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[6, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[6, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 7 is STCGAppRate.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCGAppRate))
                {
                    sprSetoffBfLosses_Sheet1.Cells[7, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[7, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[7, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 8 is STCGDTAARate, the last short-term row.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCGDTAARate))
                {
                    sprSetoffBfLosses_Sheet1.Cells[8, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[8, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[8, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Rows 9 to 11 carry the long-term heads LTCG10Per, LTCG20Per and LTCGDTAARate,
                // each with all five columns.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG10Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[9, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[9, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[9, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 10 is LTCG20Per.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG20Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[10, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[10, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[10, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[10, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 11 is LTCGDTAARate.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCGDTAARate))
                {
                    sprSetoffBfLosses_Sheet1.Cells[11, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[11, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[11, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[11, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 12 is OthSrcExclRaceHorse, and column 2 is skipped for it, so whatever that
                // cell held before the import remains.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.OthSrcExclRaceHorse))
                {
                    sprSetoffBfLosses_Sheet1.Cells[12, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    // Columns 3 and 4 still come from the same IncBFLA object even though column 2
                    // was not written.
                    sprSetoffBfLosses_Sheet1.Cells[12, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[12, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 13 is OthSrcRaceHorse, which unlike row 12 fills column 2 as well, giving
                // all five columns.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.OthSrcRaceHorse))
                {
                    sprSetoffBfLosses_Sheet1.Cells[13, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[13, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[13, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[13, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[13, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 14 is IncOSDTAA and, like row 12, leaves column 2 untouched.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.IncOSDTAA))
                {
                    sprSetoffBfLosses_Sheet1.Cells[14, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[14, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[14, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[14, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }
                // Row 15 holds only the total brought-forward loss set off, placed under column 2,
                // which is the set-off column of the rows above.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.TotalBFLossSetOff))
                {
                    // This cell is set through Value with the double from Val and not through
                    // Text, so the grid receives a number rather than a string. A null
                    // TotalBFLossSetOff skips the cell and leaves its earlier content.
                    sprSetoffBfLosses_Sheet1.Cells[15, 2].Value = Conversion.Val(ITR3.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                }
                // Row 16 column 3 receives IncomeOfCurrYrAftCYLABFLA as a number. This write has
                // no null check of its own apart from the outer schedule check, and Val turns a
                // value with no leading number into 0.
                sprSetoffBfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(ITR3.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
            }
        }
    }
}
