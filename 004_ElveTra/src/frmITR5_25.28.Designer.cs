using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		private void ImportScheduleCYLA(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
		{
			if (!Information.IsNothing(ITR5.ScheduleCYLA) && Operators.CompareString(ITR5.ScheduleCYLA.CYLAEditFlag, "Y",  false)==0)
			{
				CBCYLAEditFlag.Checked = true;
			}
			else
			{
				CBCYLAEditFlag.Checked = false;
			}
			if (!Information.IsNothing(ITR5.ScheduleCYLA))
			{
				short num = 0;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.HP))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 1;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.BusProfExclSpecProf))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 2;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.SpeculationIncome))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 3;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.SpecifiedBusIncome))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 4;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.STCG15Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 5;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.STCG30Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 6;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.STCGAppRate))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 7;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.STCGDTAARate))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 8;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.LTCG10Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 9;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.LTCG20Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 10;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.LTCGDTAARate))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 11;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 12;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.ProfitFrmRaceHorse))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 13;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.IncOSDTAA))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 14;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.STCG20Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				num = 15;
				if (!Information.IsNothing(ITR5.ScheduleCYLA.LTCG12_5Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[num, 1].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead));
					sprCurrYearSetoff_Sheet1.Cells[num, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
					sprCurrYearSetoff_Sheet1.Cells[num, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff));
				}
				if (!Information.IsNothing(ITR5.ScheduleCYLA.TotalCurYr))
				{
					txtHPLoss.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
					txtBPLoss.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotBusLoss));
					txtOSLoss.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
				}
				if (!Information.IsNothing(ITR5.ScheduleCYLA.TotalLossSetOff))
				{
					sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
					sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
					sprCurrYearSetoff_Sheet1.Cells[16, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
				}
				if (!Information.IsNothing(ITR5.ScheduleCYLA.LossRemAftSetOff))
				{
					sprCurrYearSetoff_Sheet1.Cells[17, 2].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
					sprCurrYearSetoff_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
					sprCurrYearSetoff_Sheet1.Cells[17, 4].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
				}
			}
		}
	}
}
