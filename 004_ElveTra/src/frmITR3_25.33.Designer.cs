using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{

		private void ImportScheduleCYLA(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ref_ITR3)
		{
			short intRow = 1;

			// ------------------------------------------------
			// ROW 1 Salaries
			if ((((ref_ITR3.ScheduleCYLA.Salary) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.Salary.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.Salary.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.Salary.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 2 HP
			intRow = 2;
			if ((((ref_ITR3.ScheduleCYLA.HP) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.HP.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.HP.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 3 BP
			intRow = 3;
			if ((((ref_ITR3.ScheduleCYLA.BusProfExclSpecProf) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 4 Calculation of SI
			intRow = 4;
			if ((((ref_ITR3.ScheduleCYLA.SpeculativeInc) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.SpeculativeInc.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 5 Calculation of SECI
			intRow = 5;
			if ((((ref_ITR3.ScheduleCYLA.SpecifiedInc) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.SpecifiedInc.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 6 Calculation of STCG 15%
			intRow = 6;
			if ((((ref_ITR3.ScheduleCYLA.STCG15Per) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 7 Calculation of STCG 30%
			intRow = 7;
			if ((((ref_ITR3.ScheduleCYLA.STCG30Per) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 8 Calculation of STCG Applicable Rate
			intRow = 8;
			if ((((ref_ITR3.ScheduleCYLA.STCGAppRate) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 9 Calculation of STCG DTAA Rate
			intRow = 9;
			if ((((ref_ITR3.ScheduleCYLA.STCGDTAARate) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 10 Calculation of LTCG 10%
			intRow = 10;

			if ((((ref_ITR3.ScheduleCYLA.LTCG10Per) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 11 Calculation of LTCG 20%
			intRow = 11;

			if ((((ref_ITR3.ScheduleCYLA.LTCG20Per) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 12 Calculation of LTCG DTAA Rate
			intRow = 12;
			if ((((ref_ITR3.ScheduleCYLA.LTCGDTAARate) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 13 Calculation of OS (excl race horse)
			intRow = 13;
			if ((((ref_ITR3.ScheduleCYLA.OthSrcExclRaceHorse) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcExclRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 14 Calculation of OS (Race Horse)
			intRow = 14;
			if ((((ref_ITR3.ScheduleCYLA.OthSrcRaceHorse) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.OthSrcRaceHorse.IncCYLA.IncOfCurYrAfterSetOff);
			}
			// ------------------------------------------------
			// ROW 15 Calculation of Income from Other Sources from DTAA
			intRow = 15;
			if ((((ref_ITR3.ScheduleCYLA.IncOSDTAA) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 16 STCG 20%
			intRow = 16;
			if ((((ref_ITR3.ScheduleCYLA.STCG20Per) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff);
			}

			// ------------------------------------------------
			// ROW 17 LTCG 12.5%
			intRow = 17;
			if ((((ref_ITR3.ScheduleCYLA.LTCG12_5Per) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[intRow, 1].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 2].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 3].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 4].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff);
				sprCurrYearSetoff_Sheet1.Cells[intRow, 5].Text = Conversions.ToString(ref_ITR3.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff);
			}
			// ------------------------------------------------
			// ROW 0 Total Current Year
			sprCurrYearSetoff_Sheet1.Cells[0, 2].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
			sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.TotalCurYr.TotBusLoss));
			sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));

			// ------------------------------------------------
			// ROW 18 Total Set off
			if ((((ref_ITR3.ScheduleCYLA.TotalLossSetOff) is null) == false))
			{
				sprCurrYearSetoff_Sheet1.Cells[18, 2].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
				sprCurrYearSetoff_Sheet1.Cells[18, 3].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
				sprCurrYearSetoff_Sheet1.Cells[18, 4].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
			}
			// ------------------------------------------------
			// ROW 19 Loss Remaining after set off
			sprCurrYearSetoff_Sheet1.Cells[19, 2].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
			sprCurrYearSetoff_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
			sprCurrYearSetoff_Sheet1.Cells[19, 4].Text = Conversions.ToString(Conversion.Val(ref_ITR3.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
		}

		private void txtTotalBefore23July_TextChanged(object sender, EventArgs e)
		{
			txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(txtTotalAfter23July.Text));
		}

		private void ChkMaxMin_CheckedChanged(object sender, EventArgs e)
		{
			if (ChkMaxMin.Checked)
			{
				MaximiseSpread(sprLTCGLand);
			}
			else
			{
				MinimisedSprad(sprLTCGLand);
			}
		}

		private void sprLTCG_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
		}

		private void LinkRefBFLA_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			// recalculate current year losses
			sprCurrYearSetoff_Change(null, null);

			// recalculate cf losses
			sprSetoffBfLosses_Change(null, null);
		}

		private void sprBfCfLosses_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
		}

		private void LinkLabel1_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			// recalculate capital gain set off losses
			sprCGSetOffLOsses_Change(null, null);
		}

		private bool blnRecalculate87ARebate = false;
		private void btnRecal87A_Click(object sender, EventArgs e)
		{
			if (blnRecalculate87ARebate)
				return;
			if (Operators.CompareString(TPITRMod1.strAY, "2025-26", false) == 0
				&& Conversion.Val(txtRebate87A.Text) > 0.0)
			{
				double dblChargeableIncomeByUs115BAC = 0;
				if (Conversion.Val(txtAggregateIncome.Text) > 0.0
					& Conversion.Val(txtNormalRateTax.Text) > 0.0
					&& Conversion.Val(txtAggregateIncome.Text) > 700000.0
				& Conversion.Val(txtAggregateIncome.Text) < 727778.0)
				{
					dblChargeableIncomeByUs115BAC = Conversion.Val(txtAggregateIncome.Text) - 700000.0;

					txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) - dblChargeableIncomeByUs115BAC);
					if (Conversion.Val(txtRebate.Text) > 0.0)
					{
						txtRebate87A.Text = Conversions.ToString(Conversion.Val(txtRebate87A.Text) - Conversion.Val(txtRebate.Text));
					}
					if (Conversion.Val(txtRebate87A.Text) < 0.0)
					{
						txtRebate87A.Text = Conversions.ToString(0);
					}
					blnRecalculate87ARebate = true;
				}
			}
		}

		private void cboSubResident_SelectedIndexChanged(object sender, EventArgs e)
		{
		}

		private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboStatus.Text, "HUF", false) != 0)
			{
				cboSubResident.Enabled = true;
			}
			else
			{
				cboSubResident.Text = "";
				cboSubResident.Enabled = false;
			}
		}

		private void txtCity_TextChanged(object sender, EventArgs e)
		{
			txtVerificationCity.Text = txtCity.Text;
		}
	}
}
