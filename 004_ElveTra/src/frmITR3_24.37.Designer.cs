#pragma warning disable CS1717

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        private void ImportScheduleCFL(ref ITR3JSon ITR3)
        {
            if (ITR3.ScheduleCFL != null)
            {
                short iCnt;

                if (ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY != null)
                {
                    iCnt = 0;
                    if (ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY != null)
                {
                    iCnt = 1;
                    if (ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY != null)
                {
                    iCnt = 2;
                    if (ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY != null)
                {
                    iCnt = 3;
                    if (ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY != null)
                {
                    iCnt = 4;
                    if (ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                }
                if (ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY != null)
                {
                    iCnt = 5;
                    if (ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                if (ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY != null)
                {
                    iCnt = 6;
                    if (ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                if (ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY != null)
                {
                    iCnt = 7;
                    if (ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                if (ITR3.ScheduleCFL.LossCFFromPrevYrToAY != null)
                {
                    iCnt = 8;
                    if (ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
                }
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear != null)
                {
                    iCnt = 9;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021 != null)
                {
                    iCnt = 10;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022 != null)
                {
                    iCnt = 11;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023 != null)
                {
                    iCnt = 12;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024 != null)
                {
                    iCnt = 13;
                    if (ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling != null && Information.IsDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
                    {
                        sprBfCfLosses_Sheet1.Cells[iCnt, 1].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    }
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BrtFwdBusLoss);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
                }
                iCnt = 14;
                if (ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs != null)
                {
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
                iCnt = 15;
                if (ITR3.ScheduleCFL.AdjTotBFLossInBFLA != null)
                {
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
                iCnt = 16;
                if (ITR3.ScheduleCFL.CurrentAYloss != null)
                {
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
                iCnt = 17;
                if (ITR3.ScheduleCFL.TotalLossCFSummary != null)
                {
                    sprBfCfLosses_Sheet1.Cells[iCnt, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BusLossOthThanSpecLossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
                    sprBfCfLosses_Sheet1.Cells[iCnt, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
                }
            }

        }
    }
}
