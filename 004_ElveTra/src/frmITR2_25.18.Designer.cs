using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;
using System.Data.SqlClient;
using static BriteRex.API21.ITR2_25MainJson.ITRJson;

namespace ElveTra {
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        private void GenerateScheduleCFL(ref ITR2Json ITR2)
        {
            ITR2.ScheduleCFL = new ScheduleCFLJson();
            checked
            {
                for(int i=0;i<=7;i++)
                {
                    if(Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                    {
                        switch (i)
                        {
                            case 0:
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                if(Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                }
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                            break;
                            case 1:
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                if (Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                }
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                                
                                break;
                            case 2:
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                if (Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                }
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));

                                break;
                            case 3:
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdWithoutLossDetailJson.CarryFwdWithoutLossDetailJson();
                                if (Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                }
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));

                                break;
                            case 4:
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                if (Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                }
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 5].Value)));
                            break;
                            case 5:
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                if (Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                }
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 5].Value)));
                                break;
                            case 6:
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                if (Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                }
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 5].Value)));
                                break;
                            case 7:
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY = new ScheduleCFLJson.LossCarryFwdLossDetailJson();
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail = new ScheduleCFLJson.LossCarryFwdLossDetailJson.CarryFwdLossDetailJson();
                                if (Microsoft.VisualBasic.Information.IsDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text))
                                {
                                    ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(sprBfCfLosses_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                                }
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                                ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 5].Value)));
                                break;
                        }
                    }
                   
                }
                for (int i = 8; i <= 11; i++)
                {
                    switch (i)
                    {
                        case 8:
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs=new ScheduleCFLJson.LossSummaryDetailMainJson();
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                            ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 5].Value)));
                        break;
                        case 9:
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA=new ScheduleCFLJson.LossSummaryDetailMainJson();
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                            ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 5].Value)));
                        break;
                        case 10:
                            ITR2.ScheduleCFL.CurrentAYloss=new ScheduleCFLJson.LossSummaryDetailMainJson();
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                            ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 5].Value)));
                        break;
                        case 11:
                            ITR2.ScheduleCFL.TotalLossCFSummary=new ScheduleCFLJson.LossSummaryDetailMainJson();
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail = new ScheduleCFLJson.LossSummaryDetailMainJson.LossSummaryDetailJson();
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 2].Value)));
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 3].Value)));
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 4].Value)));
                            ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[i, 5].Value)));
                           break;
                    }    
                    
                }
            }
        }
    }
}
