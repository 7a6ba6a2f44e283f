using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        private void ImportScheduleCYLA(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (Operators.CompareString(ITR6.ScheduleCYLA?.CYLAEditFlag, "Y", false) == 0)
            {
                CBCYLAEditFlag.Checked = true;
            }
            else
            {
                CBCYLAEditFlag.Checked = false;
            }
            if (!Information.IsNothing(ITR6.ScheduleCYLA))
            {
                if (!Information.IsNothing(ITR6.ScheduleCYLA.TotalCurYr))
                {
                    sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotBusLoss));
                    sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                }
                short a = 1;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.HP))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 2;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.BusProfExclSpecProf))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 3;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.ProfGainUs115B))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 4;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.SpeculationIncome))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 5;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.SpecifiedBusIncome))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 6;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCG15Per))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 7;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCG30Per))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 8;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCGAppRate))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 9;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCGDTAARate))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 10;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LTCG10Per))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 11;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LTCG20Per))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 12;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LTCGDTAARate))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 13;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 14;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.ProfitFrmRaceHorse))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 15;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.IncOSDTAA))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 16;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCG20Per))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                a = 17;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LTCG12_5Per))
                {
                    sprCurrYearSetoff_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead));
                    sprCurrYearSetoff_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[a, 5].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                if (!Information.IsNothing(ITR6.ScheduleCYLA.TotalLossSetOff))
                {
                    sprCurrYearSetoff_Sheet1.Cells[18, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[18, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[18, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                }
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LossRemAftSetOff))
                {
                    sprCurrYearSetoff_Sheet1.Cells[19, 2].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
                    sprCurrYearSetoff_Sheet1.Cells[19, 4].Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
                }
            }
        }
    }
}
