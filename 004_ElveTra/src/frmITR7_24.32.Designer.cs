using System;
using System.Drawing.Printing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR7_24MainJson;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private void GenerateScheduleCYLA(ref ITR7Json ITR7)
        {
            ITR7.ScheduleCYLA = new ITR7Json.ScheduleCYLAJson();

            for (int i = 0; i <= sprCurrYearSetoff_Sheet1.RowCount - 1; i++)
            {
                switch (i)
                {
                    case 0:
                        {
                            ITR7.ScheduleCYLA.TotalCurYr = new ITR7Json.ScheduleCYLAJson.TotalCurYrJson();
                            ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            break;
                        }

                    case 1:
                        {
                            ITR7.ScheduleCYLA.HP = new ITR7Json.ScheduleCYLAJson.HPJson();
                            ITR7.ScheduleCYLA.HP.IncCYLA = new ITR7Json.ScheduleCYLAJson.HPIncCYLAJson();
                            ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 2:
                        {
                            ITR7.ScheduleCYLA.BusProfExclSpecProf = new ITR7Json.ScheduleCYLAJson.BusProfExclSpecProfJson();
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA = new ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 3:
                        {
                            ITR7.ScheduleCYLA.SpeculationIncome = new ITR7Json.ScheduleCYLAJson.SpeculationIncomeJson();
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA = new ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 4:
                        {
                            ITR7.ScheduleCYLA.SpecifiedBusIncome = new ITR7Json.ScheduleCYLAJson.SpecifiedBusIncomeJson();
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA = new ITR7Json.ScheduleCYLAJson.BusIncCYLAJson();
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 5:
                        {
                            ITR7.ScheduleCYLA.STCG15Per = new ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 6:
                        {
                            ITR7.ScheduleCYLA.STCG30Per = new ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 7:
                        {
                            ITR7.ScheduleCYLA.STCGAppRate = new ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 8:
                        {
                            ITR7.ScheduleCYLA.STCGDTAARate = new ITR7Json.ScheduleCYLAJson.STCGJson();
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 9:
                        {
                            ITR7.ScheduleCYLA.LTCG10Per = new ITR7Json.ScheduleCYLAJson.LTCGJson();
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 10:
                        {
                            ITR7.ScheduleCYLA.LTCG20Per = new ITR7Json.ScheduleCYLAJson.LTCGJson();
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 11:
                        {
                            ITR7.ScheduleCYLA.LTCGDTAARate = new ITR7Json.ScheduleCYLAJson.LTCGJson();
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 12:
                        {
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery = new ITR7Json.ScheduleCYLAJson.OthSrcExclRaceHorseLotteryJson();
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA = new ITR7Json.ScheduleCYLAJson.OSIncCYLAJson();
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 13:
                        {
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse = new ITR7Json.ScheduleCYLAJson.ProfitFrmRaceHorseJson();
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA = new ITR7Json.ScheduleCYLAJson.IncCYLAJson();
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 1].Value));
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 5].Value));
                            break;
                        }

                    case 15:
                        {
                            ITR7.ScheduleCYLA.TotalLossSetOff = new ITR7Json.ScheduleCYLAJson.TotalLossSetOffJson();
                            ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            break;
                        }

                    case 16:
                        {
                            ITR7.ScheduleCYLA.LossRemAftSetOff = new ITR7Json.ScheduleCYLAJson.LossRemAftSetOffJson();
                            ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 2].Value));
                            ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 3].Value));
                            ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff = (long)Math.Round(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[i, 4].Value));
                            break;
                        }
                }
            }
        }
    }
}
