/*
 * Loads the brought-forward loss set-off schedule from a parsed ITR5 return into the form. It sets
 * a checkbox from the schedule's edit flag, then copies fixed fields of each income head into a
 * fixed row and column of the set-off grid sheet. Every cell value passes through Conversion.Val,
 * so the grid receives doubles rather than the raw source values. Rows run from 0 to 15 in a set
 * order. Nothing here clears the grid first, so any row or cell that is skipped keeps whatever it
 * held before the call.
 */
namespace ElveTra;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;


    public partial class frmITR5U_24
    {

    /// <summary>
    /// The ITR5 object is only read; the ref parameter is never reassigned here. The checkbox and
    /// the grid are handled separately, so the checkbox is updated even when the schedule itself is
    /// absent.
    /// </summary>
    private void ImportScheduleBFLA(ref ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
    {
        // ScheduleBFLA
        if ((ITR5.ScheduleBFLA?.BFLAEditFlag ?? "") == "Y")
        {
            // A null schedule or a null flag falls back to an empty string through ?. and ??. Only
            // an exact, case-sensitive "Y" ticks the box, so "y" or "Yes" leave it cleared.
            CBBFLAEditFlag.Checked = true;
        }
        else
        {
            // Any other value, including a missing schedule, clears the box, so a tick from an
            // earlier import does not carry over.
            CBBFLAEditFlag.Checked = false;
        }

        // When the schedule is missing, the grid is left untouched rather than zeroed, so values
        // from a previous import or from manual entry stay visible.
        if (!(ITR5.ScheduleBFLA == null))
        {
            // j is the grid row. Each income head below owns one fixed row, and columns 1 to 5
            // take the same five IncBFLA fields in the same order for every head. Column 0 is
            // never written here.
            short j = 0;

            // In the House Property
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            // Conversion.Val parses the leading numeric part of its input and returns a double.
            // For example, "1500" gives 1500.0 and "12abc" gives 12.0, so text that does not start
            // with a number lands in the cell as 0.
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            // Inside this block, each head object (HP, BusProfExclSpecProf and the rest, except
            // IncOSDTAA) is dereferenced without a null check. A schedule lacking one of them
            // throws NullReferenceException and stops the import partway, leaving earlier rows
            // filled and later rows unchanged.
            j = 1;
            // In the Business (other than Specified business)
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            // Row numbers are assigned by hand rather than incremented, so inserting a head means
            // renumbering every later assignment of j.
            j = 2;
            // In the Speculation income
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            // SpecifiedBusIncome fills row 3, after speculation income, even though it sits beside
            // the other business head in the schedule object.
            j = 3;
            // In the Specified business
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            // Capital-gain heads follow in a fixed order: STCG15Per, STCG30Per, STCGAppRate and
            // STCGDTAARate take rows 4 to 7, and LTCG10Per, LTCG20Per and LTCGDTAARate take rows 8
            // to 10. Reordering these blocks would move values into the wrong grid rows.
            j = 4;
            // In the STCG 15%
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            j = 5;
            // In the STCG special rate 30%
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            // Row 6 reads the same five fields as the rows around it, from STCGAppRate.
            j = 6;
            // In the STCG applicable rate
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            j = 7;
            // In the STCG DTA Rate
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            // The long-term gain rows start at 8, directly after the four short-term rows, with no
            // gap row between them.
            j = 8;
            // In the LTCG 10%
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            j = 9;
            // In the LTCG 20%
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            // LTCGDTAARate is the last capital-gain row; the other-source heads continue at row
            // 11.
            j = 10;
            // In the LTCGDTA Rate
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            // Row 11 writes columns 1, 3, 4 and 5 only.
            j = 11;
            // In the Other Source (Exclu Race Horse)
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            // Column 2 is not written for this row, so whatever that cell held before the import
            // stays there.
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            j = 12;
            // In the Profit from Race horse
            sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
            sprSetoffBfLosses_Sheet1.Cells[j, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

            j = 13;
            // In the Other Source at DTAA rate
            if (!(ITR5.ScheduleBFLA.IncOSDTAA == null))
            {
                // This is the only head that is checked for null. When IncOSDTAA is missing, all
                // of row 13 keeps its previous contents instead of throwing, and the import goes
                // on to the totals.
                sprSetoffBfLosses_Sheet1.Cells[j, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                // As in row 11, column 2 of row 13 is skipped, and its old value remains.
                sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
            }

            j = 14;
            // Total
            sprSetoffBfLosses_Sheet1.Cells[j, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
            sprSetoffBfLosses_Sheet1.Cells[j, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
            // The extra parentheses around the argument change nothing; Val still returns a double
            // for the cell.
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val((ITR5.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff));

            j = 15;
            // Total Income
            sprSetoffBfLosses_Sheet1.Cells[j, 5].Value = Conversion.Val((ITR5.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA));
        }

    }



}
