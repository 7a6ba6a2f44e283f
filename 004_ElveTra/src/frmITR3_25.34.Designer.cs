using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Method to import BFLA data from ITR3 JSON model to the UI
        /// Populates the BFLA scheduling spread with loss and depreciation data
        /// </summary>
        /// <param name="ITR3">Reference to ITR3 JSON model containing BFLA data</param>
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {

            if (!Information.IsNothing(ITR3.ScheduleBFLA))
            {
                short i = 0;
                
                // Row 0: Salary
                sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

                i = 1;
                // Row 1: House Property Income
                if (!Information.IsNothing(ITR3.ScheduleBFLA.HP))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 2;
                // Row 2: Business Profit (Excluding Specific Profession)
                if (!Information.IsNothing(ITR3.ScheduleBFLA.BusProfExclSpecProf))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 3;
                // Row 3: Speculative Income
                if (!Information.IsNothing(ITR3.ScheduleBFLA.SpeculativeInc))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 4;
                // Row 4: Specified Income
                if (!Information.IsNothing(ITR3.ScheduleBFLA.SpecifiedInc))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 5;
                // Row 5: STCG 15%
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG15Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 6;
                // Row 6: STCG 30%
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG30Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 7;
                // Row 7: STCG AppRate
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCGAppRate))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 8;
                // Row 8: STCG DTAARate
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCGDTAARate))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 9;
                // Row 9: LTCG 10%
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG10Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 10;
                // Row 10: LTCG 20%
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG20Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 11;
                // Row 11: LTCG DTAARate
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCGDTAARate))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 12;
                // Row 12: OthSrc ExclRaceHorse
                if (!Information.IsNothing(ITR3.ScheduleBFLA.OthSrcExclRaceHorse))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 13;
                // Row 13: OthSrc RaceHorse
                if (!Information.IsNothing(ITR3.ScheduleBFLA.OthSrcRaceHorse))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 14;
                // Row 14: IncOSDTAA
                if (!Information.IsNothing(ITR3.ScheduleBFLA.IncOSDTAA))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 15;
                // Row 15: STCG 20%
                if (!Information.IsNothing(ITR3.ScheduleBFLA.STCG20Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                i = 16;
                // Row 16: LTCG 12.5%
                if (!Information.IsNothing(ITR3.ScheduleBFLA.LTCG12_5Per))
                {
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 1].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFUnabsorbedDeprSetoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFAllUs35Cl4Setoff));
                    sprSetoffBfLosses_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
                }

                // Total BFLA Loss Set-off Row
                if (!Information.IsNothing(ITR3.ScheduleBFLA.TotalBFLossSetOff))
                {
                    sprSetoffBfLosses_Sheet1.Cells[17, 2].Value = Conversion.Val(ITR3.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                }
                
                // Row 18: Net Income After BFLA
                sprSetoffBfLosses_Sheet1.Cells[18, 3].Value = Conversion.Val(ITR3.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
            }
        }
    }
}
