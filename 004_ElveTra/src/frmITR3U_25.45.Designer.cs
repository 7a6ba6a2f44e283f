using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3U_25 : Form
{
    private void ImportScheduleCFL(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
    {
        if (!Information.IsNothing(ITR3.ScheduleCFL))
        {
            short num;
            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY))
            {
                num = 0;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY))
            {
                num = 1;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY))
            {
                num = 2;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY))
            {
                num = 3;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY))
            {
                num = 4;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY))
            {
                num = 5;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
            {
                num = 6;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
            {
                num = 7;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrevYrToAY))
            {
                num = 8;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear))
            {
                num = 9;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021))
            {
                num = 10;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022))
            {
                num = 11;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023))
            {
                num = 12;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024))
            {
                num = 13;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }

            if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025))
            {
                num = 14;
                if (!Information.IsNothing(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling) && Information.IsDate((object)ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)num, 1].Text = Strings.Format((object)Conversions.ToDate(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                }

                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BrtFwdBusLoss);
                sprBfCfLosses_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.AdjustAccTax115BACAmt);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.OthSrcLossRaceHorseCF);
            }

            num = 15;
            if (!Information.IsNothing(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs))
            {
                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }

            num = 16;
            if (!Information.IsNothing(ITR3.ScheduleCFL.AdjTotBFLossInBFLA))
            {
                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }

            num = 17;
            if (!Information.IsNothing(ITR3.ScheduleCFL.CurrentAYloss))
            {
                sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 3].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BusLossOthThanSpecLossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF);
                sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF);
            }

            num = 18;
            if (Information.IsNothing(ITR3.ScheduleCFL.TotalLossCFSummary))
            {
                return;
            }

            sprBfCfLosses_Sheet1.Cells[(int)num, 2].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BusLossOthThanSpecLossCF);
            sprBfCfLosses_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF);
            sprBfCfLosses_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF);
            sprBfCfLosses_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)num, 9].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF);
            sprBfCfLosses_Sheet1.Cells[(int)num, 10].Text = Conversions.ToString(ITR3.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF);
        }
    }
}
