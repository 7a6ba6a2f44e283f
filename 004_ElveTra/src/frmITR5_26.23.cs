/*
 * Copies the ScheduleBFLA section of an ITR5 return object into this form. A flag value sets the
 * BFLA edit checkbox, and the set-off figures for each income head fill one row of the
 * sprSetoffBfLosses_Sheet1 grid. Each head has a fixed row from 0 to 14, and columns 1 to 5 hold
 * the same five set-off fields for every head. Each value passes through Conversion.Val first, so
 * the cells hold Double values rather than the source text. No cell is cleared first, so any cell
 * the import skips keeps what the grid already held.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.Pdf.Parsing;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// ITR5 is only read here, even though it is passed by ref. The checkbox is set on its own,
        /// before the grid, and the grid is filled only when ScheduleBFLA exists. Inside that
        /// block, every head section except STCG20Per, LTCG12_5Per, IncOSDTAA and TotalBFLossSetOff
        /// is read without a null check, so the caller must supply those sections.
        /// </summary>
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // When ScheduleBFLA is absent, the ?. operator yields null, and CompareString treats
            // null as an empty string, so a missing section leaves the box unchecked. The false
            // argument selects binary comparison, so only an uppercase "Y" checks the box; a
            // lowercase "y" leaves it unchecked.
            if (Operators.CompareString(ITR5.ScheduleBFLA?.BFLAEditFlag, "Y", false) == 0)
            {
                CBBFLAEditFlag.Checked = true;
            }
            else
            {
                CBBFLAEditFlag.Checked = false;
            }

            // If the section is missing, the method ends without touching any grid cell, and
            // whatever the grid showed before stays visible.
            if (! (Information.IsNothing(ITR5.ScheduleBFLA)))
            {

                // i is the grid row. Each head gets a hard-coded row number, so changing a number
                // moves that head's figures to a different row of the sheet. Column 0 is never
                // written by this method.
                short i = 0;
                // For text input, Conversion.Val parses the leading numeric part and returns a
                // Double: "25000" becomes 25000, "1200abc" becomes 1200, and text that starts with
                // no digits becomes 0.
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 1;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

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

                i = 4;
                // Row 4 is written only when STCG20Per is present. Otherwise its five cells keep
                // their earlier values, while rows 5 to 7 read their sections with no such check.
                if (!Information.IsNothing(ITR5.ScheduleBFLA.STCG20Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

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

                // Row 8 follows the same rule as row 4: a missing LTCG12_5Per leaves the row as it
                // was, rather than setting it to zero.
                if (!Information.IsNothing(ITR5.ScheduleBFLA.LTCG12_5Per))
                {

                    sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }


                // Rows 9 to 11 are read unconditionally, so LTCGDTAARate, OthSrcExclRaceHorse and
                // ProfitFrmRaceHorse must each be non-null once ScheduleBFLA exists.
                i = 9;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 10;
                // Row 10 writes columns 1, 3, 4 and 5 only. Column 2, the brought-forward
                // same-head loss, is not imported for this head and keeps its earlier content.
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 11;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 12;
                // Row 12 is guarded like rows 4 and 8. Like row 10, it leaves column 2 unwritten,
                // so at most four of its cells change.
                if (!Information.IsNothing(ITR5.ScheduleBFLA.IncOSDTAA))
                {

                    sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);
                }

                i = 13;

                // Row 13 holds only totals. TotBFLossSetoff, TotUnabsorbedDeprSetoff and
                // TotAllUs35cl4Setoff go to columns 3, 4 and 5 in that order, and columns 1 and 2
                // are never written.
                if (!Information.IsNothing(ITR5.ScheduleBFLA.TotalBFLossSetOff))
                {

                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff);
                }

                i = 14;
                // Row 14 takes a single figure straight from ScheduleBFLA, not from a head's
                // IncBFLA block, and places it in column 5 beside the per-head after-set-off
                // amounts above it.
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Conversion.Val(ITR5.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
            }
        }
    }
}
