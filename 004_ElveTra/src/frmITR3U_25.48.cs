/*
 * Copies the brought-forward loss set-off schedule from a parsed ITR3 JSON object into the set-off
 * grid on this form, with one grid row for each income head. ImportScheduleBFLA is the single
 * entry point. It reads from the ITR3 argument and writes only to sprSetoffBfLosses_Sheet1, which
 * is the only state it touches. Rows 0 to 16 take per-head figures in columns 1 to 5, row 17 takes
 * the total set-off and row 18 the income left after set-off. A head is written only when its node
 * is present, so a missing head leaves its row exactly as it was before the call.
 */
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25
    {
        /// <summary>
        /// Returns nothing and only reads ITR3, even though it is passed by reference, because no
        /// line assigns to it. The highest cells it touches are row 18 and column 5, so the grid
        /// must reach at least that far.
        /// </summary>
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // When the whole schedule is absent the method writes no cell at all, so whatever the
            // grid already shows stays unchanged.
            if (!Information.IsNothing(ITR3.ScheduleBFLA))
            {
                // index holds the grid row for the head being copied. It is set to a fixed literal
                // before each block rather than incremented, so a head that is skipped never
                // shifts the rows of the heads after it.
                short index = 0;
                // Each figure is passed through Val and back to text. Val reads the leading
                // number, so "1500" becomes 1500.0 and then the text "1500". The text "1,500"
                // stops at the comma and shows as "1", and text with no leading digits shows as
                // "0". The salary row fills only columns 1 and 5, and columns 2 to 4 of row 0 are
                // never written here.
                this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                // Column 5 of every head row holds IncOfCurYrAfterSetOffBFLosses, the figure after
                // the brought-forward set-off. Column 1 holds IncOfCurYrUndHeadFromCYLA, the
                // figure the set-off starts from.
                this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                index = 1;
                // From here on each head sits behind its own IsNothing test. A head absent from
                // the JSON therefore leaves its row's cells with their previous text instead of
                // clearing them to zero.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.HP))
                {
                    // The columns follow the same order in every head block: 1
                    // IncOfCurYrUndHeadFromCYLA, 2 BFlossPrevYrUndSameHeadSetoff, 3
                    // BFUnabsorbedDeprSetoff, 4 BFAllUs35Cl4Setoff, 5
                    // IncOfCurYrAfterSetOffBFLosses. Column 0 is never written by this method.
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                // Only these literals tie a head to a row. Changing one moves that head's figures
                // to another grid row. Two blocks given the same literal would let the later block
                // overwrite the earlier one's cells.
                index = 2;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.BusProfExclSpecProf))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 3;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.SpeculativeInc))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 4;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.SpecifiedInc))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                // Rows 5 to 11 take the gain heads in the order STCG15Per, STCG30Per, STCGAppRate,
                // STCGDTAARate, LTCG10Per, LTCG20Per, LTCGDTAARate. STCG20Per and LTCG12_5Per come
                // later, at rows 15 and 16, after the other-source rows rather than beside these.
                index = 5;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG15Per))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 6;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG30Per))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 7;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCGAppRate))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 8;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCGDTAARate))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                // Same five-column pattern as the rows above. Row 9 is filled from LTCG10Per only
                // when that node exists.
                index = 9;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG10Per))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 10;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG20Per))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 11;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCGDTAARate))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 12;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.OthSrcExclRaceHorse))
                {
                    // Row 12 fills columns 1, 3, 4 and 5 only. BFlossPrevYrUndSameHeadSetoff is
                    // not read for OthSrcExclRaceHorse, so column 2 of this row keeps whatever
                    // text it held before the call.
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 13;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.OthSrcRaceHorse))
                {
                    // Unlike row 12, row 13 copies all five columns, including
                    // BFlossPrevYrUndSameHeadSetoff into column 2.
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 14;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.IncOSDTAA))
                {
                    // Row 14 follows the row 12 pattern: column 2 is left unwritten for IncOSDTAA,
                    // and only columns 1, 3, 4 and 5 are filled.
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 15;
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG20Per))
                {
                    // As in the other head rows, each cell gets text from Val. An
                    // IncOfCurYrUndHeadFromCYLA of "750.50" shows as "750.5", because the value is
                    // rebuilt from the Double rather than copied as written.
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                index = 16;
                // LTCG12_5Per takes row 16, the last per-head row, directly above the two summary
                // rows filled below.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG12_5Per))
                {
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 1].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 2].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 3].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 4].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff)));
                    this.sprSetoffBfLosses_Sheet1.Cells[index, 5].Text = (Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
                }
                // The total has its own IsNothing test, separate from every head. Head rows can
                // therefore be filled while the total row keeps its old value, or the other way
                // round.
                if (!Information.IsNothing(ITR3.ScheduleBFLA.TotalBFLossSetOff))
                {
                    // Unlike the head rows, the total goes into Value as a Double instead of into
                    // Text as a string, so the cell holds a number. A TotBFLossSetoff of "2500"
                    // stores 2500.0. It sits in column 2, the column that holds
                    // BFlossPrevYrUndSameHeadSetoff in the head rows above.
                    this.sprSetoffBfLosses_Sheet1.Cells[17, 2].Value = (Conversion.Val(ITR3.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff));
                }

                // IncomeOfCurrYrAftCYLABFLA is read straight from ScheduleBFLA and stored as a
                // Double in row 18, column 3. It has no IsNothing test of its own, so it is
                // written on every call that passes the outer check at the top of the method.
                this.sprSetoffBfLosses_Sheet1.Cells[18, 3].Value = (Conversion.Val(ITR3.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA));
            }
        }
    }
}
