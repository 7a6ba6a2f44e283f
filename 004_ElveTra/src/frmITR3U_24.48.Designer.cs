using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        #region Portion

        private void ImportScheduleCYLA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {

            short i = 1;
            if (!(ITR3.ScheduleCYLA.Salary == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 2;
            if (!(ITR3.ScheduleCYLA.HP == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 3;
            if (!(ITR3.ScheduleCYLA.BusProfExclSpecProf == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 4;
            if (!(ITR3.ScheduleCYLA.SpeculativeInc == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 5;
            if (!(ITR3.ScheduleCYLA.SpecifiedInc == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 6;
            if (!(ITR3.ScheduleCYLA.STCG15Per == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 7;
            if (!(ITR3.ScheduleCYLA.STCG30Per == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 8;
            if (!(ITR3.ScheduleCYLA.STCGAppRate == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 9;
            if (!(ITR3.ScheduleCYLA.STCGDTAARate == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 10;
            if (!(ITR3.ScheduleCYLA.LTCG10Per == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 11;
            if (!(ITR3.ScheduleCYLA.LTCG20Per == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 12;
            if (!(ITR3.ScheduleCYLA.LTCGDTAARate == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 13;
            if (!(ITR3.ScheduleCYLA.OthSrcExclRaceHorse == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 14;
            if (!(ITR3.ScheduleCYLA.OthSrcRaceHorse == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
            }
            i = 15;
            if (!(ITR3.ScheduleCYLA.IncOSDTAA == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead);
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff);
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff);
            }
            sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
            sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotBusLoss));
            sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
            if (!(ITR3.ScheduleCYLA.TotalLossSetOff == null))
            {
                sprCurrYearSetoff_Sheet1.Cells[16, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                sprCurrYearSetoff_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                sprCurrYearSetoff_Sheet1.Cells[16, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
            }
            sprCurrYearSetoff_Sheet1.Cells[17, 2].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
            sprCurrYearSetoff_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
            sprCurrYearSetoff_Sheet1.Cells[17, 4].Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
        }

        private void ChkMultipleIncomeFromFirm_CheckedChanged(object sender, System.EventArgs e)
        {

        }
        #endregion
        private void txtCity_TextChanged(object sender, System.EventArgs e)
        {
            txtVerificationCity.Text = txtCity.Text;
        }
    }
}
