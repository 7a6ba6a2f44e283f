using System.Windows.Forms;
using Newtonsoft.Json;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
public partial class frmITR3U_25 : Form
{
	private void ImportSchedule80IA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
	{
		if (ITR3.Schedule80_IA != null && ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item in ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
			{
				txtSchedule80IA.Text = Conversions.ToString(item.DeductAmountSec80);
			}
		}
		if (ITR3.Schedule80_IB != null)
		{
			if (ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls != null)
			{
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item2 in ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
				{
					sprSch80IB_Sheet1.Cells[1, 2].Value = item2.DeductAmountSec80;
				}
			}
			if (ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls != null)
			{
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item3 in ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
				{
					sprSch80IB_Sheet1.Cells[2, 2].Value = item3.DeductAmountSec80;
				}
			}
			if (ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls != null)
			{
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item4 in ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
				{
					sprSch80IB_Sheet1.Cells[3, 2].Value = item4.DeductAmountSec80;
				}
			}
			if (ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls != null)
			{
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item5 in ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
				{
					sprSch80IB_Sheet1.Cells[4, 2].Value = item5.DeductAmountSec80;
				}
			}
			sprSch80IB_Sheet1.Cells[5, 2].Value = ITR3.Schedule80_IB.TotSchedule80_IB;
		}
		if (ITR3.Schedule80_IC == null)
		{
			return;
		}
		if (ITR3.Schedule80_IC.DeductInSikkim_Und != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item6 in ITR3.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[0, 3].Value = item6.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInHimachalP_Und != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item7 in ITR3.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[1, 3].Value = item7.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInUttaranchal_Und != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item8 in ITR3.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[2, 3].Value = item8.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item9 in ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[4, 3].Value = item9.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item10 in ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[5, 3].Value = item10.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item11 in ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[6, 3].Value = item11.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item12 in ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[7, 3].Value = item12.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item13 in ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[8, 3].Value = item13.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item14 in ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[9, 3].Value = item14.DeductAmountSec80;
				i++;
			}
		}
		if (ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls != null)
		{
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Sch80DeductAmtDtlsJson item15 in ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
			{
				spr80ICIE_Sheet1.Cells[10, 3].Value = item15.DeductAmountSec80;
				i++;
			}
		}
		spr80ICIE_Sheet1.Cells[11, 3].Value = ITR3.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast;
		spr80ICIE_Sheet1.Cells[12, 3].Value = ITR3.Schedule80_IC.TotSchedule80_IC;
	}

	private void ImportScheduleAMT(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
	{
		if (ITR3.ScheduleAMT != null)
		{
			sprSCHAMT_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.TotalIncItem11);
			sprSCHAMT_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustmentSec115JC.DeductClaimSec6A);
			sprSCHAMT_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustmentSec115JC.DeductClaimSec10AA);
			sprSCHAMT_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustmentSec115JC.DeductClaimSec35AD);
			sprSCHAMT_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustmentSec115JC.Total);
			sprSCHAMT_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustedUnderSec115JC);
			sprSCHAMT_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustedUnderSec115JCIFSC);
			sprSCHAMT_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.AdjustedUnderSec115JCOther);
			sprSCHAMT_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR3.ScheduleAMT.TaxPayableUnderSec115JC);
		}
		sprSCHAMT_Change(null, null);
		sprSchAMTC16_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxSection115JC);
		sprSchAMTC16_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxOthProvisions);
		sprSchAMTC16_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.AmtTaxCreditAvailable);
		if (ITR3.ScheduleAMTC.ScheduleAMTCDtls != null)
		{
			short num = 7;
			foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleAMTCJSon.ScheduleAMTCDtlsJson scheduleAMTCDtl in ITR3.ScheduleAMTC.ScheduleAMTCDtls)
			{
				if (ITR3.ScheduleAMTC.ScheduleAMTCDtls.Count >= sprSchAMTC16_Sheet1.RowCount - 1)
				{
					SheetView obj = sprSchAMTC16_Sheet1;
					SheetView sheetView = obj;
					obj.RowCount = sheetView.RowCount + 1;
				}
				sprSchAMTC16_Sheet1.Cells[num, 0].Text = scheduleAMTCDtl.AssYr;
				sprSchAMTC16_Sheet1.Cells[num, 1].Text = Conversions.ToString(scheduleAMTCDtl.AmtCreditFwd);
				sprSchAMTC16_Sheet1.Cells[num, 2].Text = Conversions.ToString(scheduleAMTCDtl.AmtCreditSetOfEy);
				sprSchAMTC16_Sheet1.Cells[num, 3].Text = Conversions.ToString(scheduleAMTCDtl.AmtCreditBalBroughtFwd);
				sprSchAMTC16_Sheet1.Cells[num, 4].Text = Conversions.ToString(scheduleAMTCDtl.AmtCreditUtilized);
				sprSchAMTC16_Sheet1.Cells[num, 5].Text = Conversions.ToString(scheduleAMTCDtl.BalAmtCreditCarryFwd);
				num = (short)(num + 1);
			}
		}
		sprSchAMTC16_Sheet1.Cells[19, 1].Text = Conversions.ToString(ITR3.ScheduleAMTC.CurrYrAmtCreditFwd);
		sprSchAMTC16_Sheet1.Cells[19, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.CurrYrCreditCarryFwd);
		sprSchAMTC16_Sheet1.Cells[20, 1].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotAMTGross);
		sprSchAMTC16_Sheet1.Cells[20, 2].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotSetOffEys);
		sprSchAMTC16_Sheet1.Cells[20, 3].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotBalBF);
		sprSchAMTC16_Sheet1.Cells[20, 4].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotAmtCreditUtilisedCY);
		sprSchAMTC16_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotBalAMTCreditCF);
		sprSchAMTC16_Sheet1.Cells[21, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxSection115JD);
		sprSchAMTC16_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.AmtLiabilityAvailable);
	}

	private void ImportSchedule80GGA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
	{
		if (ITR3.Schedule80GGA != null)
		{
			short num = 0;
			if (ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev != null)
			{
				foreach (BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson item in ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
				{
					if (num >= spr80GGA_Sheet1.RowCount - 1)
					{
						SheetView obj = spr80GGA_Sheet1;
						SheetView sheetView = obj;
						obj.RowCount = sheetView.RowCount + 1;
					}
					spr80GGA_Sheet1.Cells[num, 0].Value = item.RelevantClauseUndrDedClaimed;
					spr80GGA_Sheet1.Cells[num, 1].Text = item.NameOfDonee;
					spr80GGA_Sheet1.Cells[num, 2].Text = item.AddressDetail.AddrDetail;
					spr80GGA_Sheet1.Cells[num, 3].Text = item.AddressDetail.CityOrTownOrDistrict;
					spr80GGA_Sheet1.Cells[num, 4].Text = TPITRMod1.DecodeState(item.AddressDetail.StateCode);
					spr80GGA_Sheet1.Cells[num, 5].Text = Conversions.ToString(item.AddressDetail.PinCode);
					spr80GGA_Sheet1.Cells[num, 6].Text = item.DoneePAN;
					spr80GGA_Sheet1.Cells[num, 7].Text = Conversions.ToString(item.DonationAmtCash);
					spr80GGA_Sheet1.Cells[num, 8].Text = Conversions.ToString(item.DonationAmtOtherMode);
					spr80GGA_Sheet1.Cells[num, 9].Text = Conversions.ToString(item.DonationAmt);
					spr80GGA_Sheet1.Cells[num, 10].Text = Conversions.ToString(item.EligibleDonationAmt);
					num = (short)(num + 1);
				}
			}
		}
		spr80GGA_Change(null, null);
	}
}
}
