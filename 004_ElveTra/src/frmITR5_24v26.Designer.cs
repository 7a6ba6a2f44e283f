namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleBFLA(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            if (ITR5.ScheduleBFLA != null && Microsoft.VisualBasic.CompilerServices.Operators.CompareString(ITR5.ScheduleBFLA.BFLAEditFlag, "Y", false) == 0)
            {
                this.CBBFLAEditFlag.Checked = true;
            }

            else
            {
                this.CBBFLAEditFlag.Checked = false;
            }

            if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR5.ScheduleBFLA))
            {
                short i = 0;

                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff);

                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 1;

                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses);


                i = 2;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpeculationIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 3;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.SpecifiedBusIncome.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 4;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 5;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 6;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 7;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);


                i = 8;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 9;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 10;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 11;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);

                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 12;
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA);
                sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.BFAllUs35Cl4Setoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.ProfitFrmRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                i = 13;

                if (!Microsoft.VisualBasic.Information.IsNothing((object)ITR5.ScheduleBFLA.IncOSDTAA))
                {
                    sprSetoffBfLosses_Sheet1.Cells[i, 1].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA);

                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff);
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses);

                }
                i = 14;
                sprSetoffBfLosses_Sheet1.Cells[i, 3].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 4].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.TotalBFLossSetOff.TotUnabsorbedDeprSetoff);
                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.TotalBFLossSetOff.TotAllUs35cl4Setoff);

                i = 15;

                sprSetoffBfLosses_Sheet1.Cells[i, 5].Value = Microsoft.VisualBasic.Conversion.Val((object)ITR5.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
            }
        }
    }
}
