using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;




namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{

        private void ImportScheduleBFLA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {

            #region "Schedule BFLA"

            if (!(Information.IsNothing(ITR3.ScheduleBFLA)))
            {

                short clmIdx = 0;
                sprSetoffBfLosses_Sheet1.Cells[0, clmIdx + 1].Text = Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                sprSetoffBfLosses_Sheet1.Cells[0, clmIdx + 5].Text = Conversion.Val(ITR3.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();

                clmIdx = 1;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.HP)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();

                }

                clmIdx = 2;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.BusProfExclSpecProf)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.BusProfExclSpecProf.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 3;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.SpeculativeInc)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.SpeculativeInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 4;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.SpecifiedInc)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.SpecifiedInc.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 5;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.STCG15Per)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 6;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.STCG30Per)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 7;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.STCGAppRate)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 8;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.STCGDTAARate)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 9;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.LTCG10Per)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 10;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.LTCG20Per)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 11;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.LTCGDTAARate)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 12;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.OthSrcExclRaceHorse)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 13;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.OthSrcRaceHorse)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 2].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }

                clmIdx = 14;
                if (!(Information.IsNothing(ITR3.ScheduleBFLA.IncOSDTAA)))
                {
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 1].Text = Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 3].Text = Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFUnabsorbedDeprSetoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 4].Text = Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.BFAllUs35Cl4Setoff).ToString();
                    sprSetoffBfLosses_Sheet1.Cells[clmIdx, 5].Text = Conversion.Val(ITR3.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses).ToString();
                }


                if (!(Information.IsNothing(ITR3.ScheduleBFLA.TotalBFLossSetOff)))
                    sprSetoffBfLosses_Sheet1.Cells[15, 2].Value = Conversion.Val(ITR3.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);

                sprSetoffBfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(ITR3.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);


            }

            #endregion
        }
    }

}
