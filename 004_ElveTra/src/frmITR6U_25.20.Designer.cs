using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        private void ImportScheduleCFL(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.ScheduleCFL))
            {
                var row = (short)0;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev9thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }

                row = 1;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev8thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }

                row = 2;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev7thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }

                row = 3;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev6thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }

                row = 4;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev5thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }

                row = 5;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev4thYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                }

                row = 6;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev3rdYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }

                row = 7;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrev2ndYearFromAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }

                row = 8;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFFromPrevYrToAY))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFFromPrevYrToAY.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }

                row = 9;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }

                row = 10;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2021.CarryFwdLossDetail.TotalLTCGPTILossCF));
                }

                row = 11;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2022.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }

                row = 12;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2023.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }

                row = 13;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2024.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }

                row = 14;
                if (!Information.IsNothing(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025))
                {
                    if (Information.IsDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling)) sprBfCfLosses_Sheet1.Cells[(int)row, 1].Text = Strings.Format(Conversions.ToDate(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.DateOfFiling), "dd/MM/yyyy");
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BroughtFrwrdBusLoss));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.AmtAdjAccOptTaxUs115BAA_115BA));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.LossCFCurrentAssmntYear2025.CarryFwdLossDetail.OthSrcLossRaceHorseCF));
                }

                row = 15;
                if (!Information.IsNothing(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalOfBFLossesEarlierYrs.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                row = 16;
                if (!Information.IsNothing(ITR6.ScheduleCFL.AdjTotBFLossInBFLA))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.AdjTotBFLossInBFLA.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                row = 17;
                if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentAYloss))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentAYloss.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                row = 18;
                if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearDistrUnitHolder.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                row = 19;
                if (!Information.IsNothing(ITR6.ScheduleCFL.CurrentYearLossCF))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.CurrentYearLossCF.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }

                row = 20;
                if (!Information.IsNothing(ITR6.ScheduleCFL.TotalLossCFSummary))
                {
                    sprBfCfLosses_Sheet1.Cells[(int)row, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalHPPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.BroughtFrwdBusLossSetOffDrYr));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 6].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 7].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmSpecifiedBusCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 8].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.LossFrmLifeInsBusUs115B));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 9].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalSTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 10].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.TotalLTCGPTILossCF));
                    sprBfCfLosses_Sheet1.Cells[(int)row, 11].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCFL.TotalLossCFSummary.LossSummaryDetail.OthSrcLossRaceHorseCF));
                }
            }
        }
    }
}
