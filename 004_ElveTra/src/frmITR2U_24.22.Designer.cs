using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{
    private void ImportScheduleCFL(ref BriteRex.API21.ITR2U_24MainJson objJSon)
    {

            if (!(objJSon.ITR.ITR2.ScheduleCFL == null))
            {
                short rowindex;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY == null))
            {

                // '''' Row for year 8. Index row is 0.
                rowindex = 0;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling == null))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)rowindex, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }


            if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY == null))
            {

                // '''' Row for year 7. Index row is 1.
                rowindex = 1;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling == null))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)rowindex, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }


            if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY == null))
            {

                // '''' Row for year 6. Index row is 2.
                rowindex = 2;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling == null))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)rowindex, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }



            if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY == null))
            {

                // '''' Row for year 5. Index row is 3.
                rowindex = 3;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling == null))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)rowindex, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }



            if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY == null))
            {

                // '''' Row for year 4. Index row is 4.
                rowindex = 4;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling == null))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)rowindex, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }



            if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY == null))
            {

                // '''' Row for year 3. Index row is 5.
                rowindex = 5;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling == null))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)rowindex, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }



            if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY == null))
            {
                // '''' Row for year 2. Index row is 6.
                rowindex = 6;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling == null))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)rowindex, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }



            if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY == null))
            {
                rowindex = 7;

                if (!(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling == null))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)rowindex, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }


            // '''' Total
            rowindex = 8;

            if (!(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs == null))
            {
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }



            if (!(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA == null))
            {
                rowindex = 9;
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)rowindex, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }


            // 'Current AY Losses
            rowindex = 10;

            sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)rowindex, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);


            // 'Total loss carried forward
            rowindex = 11;

            sprBfCfLosses_Sheet1.Cells[(int)rowindex, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)rowindex, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)rowindex, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)rowindex, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
}
    }
    }
}
