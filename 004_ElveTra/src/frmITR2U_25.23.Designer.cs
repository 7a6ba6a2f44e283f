using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {

        private void ImportScheduleCFL(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            int ctr;

            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL))
            // Import Schedule CFL C9+
            {
                // Schedule CFL
                // 8 Year Back     ..........
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY))
                {
                    ctr = 0;

                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[ctr, 1].Text = Strings.Format((object)Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }

                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }

                // 7 Year Back     ..........
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY))
                {
                    ctr = 1;

                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[ctr, 1].Text = Strings.Format((object)Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }

                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }

                // 6 Year Back     ..........
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY))
                {
                    ctr = 2;

                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[ctr, 1].Text = Strings.Format((object)Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }

                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }

                // 5 Year Back     ..........
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY))
                {
                    ctr = 3;

                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[ctr, 1].Text = Strings.Format((object)Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }

                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }

                // 4 Year Back     ..........
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY))
                {
                    ctr = 4;

                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[ctr, 1].Text = Strings.Format((object)Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }

                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                // 3 Year Back     ..........
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
                {
                    ctr = 5;

                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[ctr, 1].Text = Strings.Format((object)Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }

                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                // 2 Year Back     ..........
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
                {
                    ctr = 6;

                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[ctr, 1].Text = Strings.Format((object)Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }

                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                // 1 Year Back     ..........
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY))
                {
                    ctr = 7;

                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[ctr, 1].Text = Strings.Format((object)Conversions.ToDate(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }

                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }

                // Total of B/F Losses of earlier years   (c9)  ............
                ctr = 8;

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs))
                {
                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Adjt. of above loss of earlier yrs. in BF losses set off
                ctr = 9;

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA))
                {
                    sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[ctr, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }

                // Current A.Y. Loss        ........... 
                ctr = 10;

                sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[ctr, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);

                // Total Loss C.F. to Future Yrs....
                ctr = 11;

                sprBfCfLosses_Sheet1.Cells[ctr, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[ctr, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[ctr, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[ctr, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }
        }

    }
}
