using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		private void ImportScheduleBFLA(ref BriteRex.API21.ITR2_24MainJson objJSon)
		{
			if (!(objJSon.ITR.ITR2.ScheduleBFLA == null))
			{
				short intRow = 0;
				// Salary
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));

				//House Property
				intRow = 1;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));

				//Capiatl gain
				intRow = 2;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
				intRow = 3;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
				intRow = 4;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
				intRow = 5;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
				intRow = 6;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
				intRow = 7;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
				intRow = 8;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));

				// Other recomming
				intRow = 9;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));
				intRow = 10;
				sprSetoffBfLosses_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses)));

				//  total setoff
				intRow = 11;
				sprSetoffBfLosses_Sheet1.Cells[11, 2].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff)));
				sprSetoffBfLosses_Sheet1.Cells[12, 3].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA)));

			}
		}

		private void ImportScheduleCYLA(ref BriteRex.API21.ITR2_24MainJson objJSon)
		{
			if (!(objJSon.ITR.ITR2.ScheduleCYLA == null))
			{
				//Salary us loss
				short intRow = 1;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);

				//House Property
				intRow = 2;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);


				//Capiatl gain
				intRow = 3;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff);

				intRow = 4;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text =Conversions.ToString( objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);

				intRow = 5;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);

				intRow = 6;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);

				intRow = 7;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff);
				intRow = 8;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff);

				intRow = 9;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);

				// Other recomming
				intRow = 10;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
				intRow = 11;
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);

				// total
				sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotHPlossCurYr)));
				sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse)));
				sprCurrYearSetoff_Sheet1.Cells[12, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff)));
				sprCurrYearSetoff_Sheet1.Cells[12, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff)));
				sprCurrYearSetoff_Sheet1.Cells[13, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff)));
				sprCurrYearSetoff_Sheet1.Cells[13, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(objJSon.ITR.ITR2.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff)));

			}

		}
	}

    // End of Class
}
// End of Namespace
