#pragma warning disable 1591

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        private void ImportScheduleCFL(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL))
            {
                short x = 0;
                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY))
                {
                    x = 0;
                    if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }

                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY))
                {
                    x = 1;
                    if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }

                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY))
                {
                    x = 2;
                    if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }

                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY))
                {
                    x = 3;
                    if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }

                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY))
                {
                    x = 4;
                    if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
                {
                    x = 5;
                    if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
                {
                    x = 6;
                    if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY))
                {
                    x = 7;
                    if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[x, 1].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                x = 8;
                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs))
                {
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                x = 9;
                if(!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA))
                {
                    sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[x, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                x = 10;
                sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[x, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);

                x = 11;
                sprBfCfLosses_Sheet1.Cells[x, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[x, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[x, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[x, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }

        }
    }
}
