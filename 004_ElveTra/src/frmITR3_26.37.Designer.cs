using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
        private void ImportSchedule80IA(ref ITR3JSon ITR3)
		{
			if ((ITR3.Schedule80_IA != null) && (ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls != null))
			{
				foreach (var Sec80IADetail in ITR3.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
					txtSchedule80IA.Text = Conversions.ToString(Sec80IADetail.DeductAmountSec80);
			}
			if ((ITR3.Schedule80_IB != null))
			{
				if (ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls != null)
					foreach (var MinOil80IB in ITR3.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
						sprSch80IB_Sheet1.Cells[1, 2].Value = MinOil80IB.DeductAmountSec80;
				if (ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls != null)
					foreach (var HousAllot80IB in ITR3.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
						sprSch80IB_Sheet1.Cells[2, 2].Value = HousAllot80IB.DeductAmountSec80;
				if (ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls != null)
					foreach (var FruitdealingAgri80IB in ITR3.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
						sprSch80IB_Sheet1.Cells[3, 2].Value = FruitdealingAgri80IB.DeductAmountSec80;
				if (ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls != null)
					foreach (var FoodGrain80IB in ITR3.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
						sprSch80IB_Sheet1.Cells[4, 2].Value = FoodGrain80IB.DeductAmountSec80;
				sprSch80IB_Sheet1.Cells[5, 2].Value = ITR3.Schedule80_IB.TotSchedule80_IB;
			}

			if ((ITR3.Schedule80_IC != null))
			{
				if (ITR3.Schedule80_IC.DeductInSikkim_Und != null)
				{
					foreach (var Sec80ICSickkim in ITR3.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[0, 3].Value = Sec80ICSickkim.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInHimachalP_Und != null)
				{
					foreach (var Sec80ICHimachalPr in ITR3.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[1, 3].Value = Sec80ICHimachalPr.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInUttaranchal_Und != null)
				{
					foreach (var Sec80ICUttaranchal in ITR3.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[2, 3].Value = Sec80ICUttaranchal.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls != null)
				{
					foreach (var NorthEastAssam in ITR3.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[4, 3].Value = NorthEastAssam.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls != null)
				{
					foreach (var NorthEastArunachalPr in ITR3.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[5, 3].Value = NorthEastArunachalPr.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls != null)
				{
					foreach (var NorthEastManipur in ITR3.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[6, 3].Value = NorthEastManipur.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls != null)
				{
					foreach (var NorthEastMizoram in ITR3.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[7, 3].Value = NorthEastMizoram.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls != null)
				{
					foreach (var NorthEastMeghalaya in ITR3.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[8, 3].Value = NorthEastMeghalaya.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls != null)
				{
					foreach (var SchNorthEastNagaland in ITR3.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[9, 3].Value = SchNorthEastNagaland.DeductAmountSec80;
						i += 1;
					}
				}

				if (ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls != null)
				{
					foreach (var NorthEastTripura in ITR3.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
					{
						spr80ICIE_Sheet1.Cells[10, 3].Value = NorthEastTripura.DeductAmountSec80;
						i += 1;
					}
				}

				spr80ICIE_Sheet1.Cells[11, 3].Value = ITR3.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast;
				spr80ICIE_Sheet1.Cells[12, 3].Value = ITR3.Schedule80_IC.TotSchedule80_IC;
			}
		}

		private void ImportScheduleAMT(ref ITR3JSon ITR3)
		{
			if ((ITR3.ScheduleAMT != null))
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
			short d;
			if (ITR3.ScheduleAMTC.ScheduleAMTCDtls != null)
			{
				d = 7;
				foreach (var AMTCScheduleAYwise in ITR3.ScheduleAMTC.ScheduleAMTCDtls)
				{
					if (ITR3.ScheduleAMTC.ScheduleAMTCDtls.Count >= sprSchAMTC16_Sheet1.RowCount - 1)
						sprSchAMTC16_Sheet1.RowCount += 1;
					sprSchAMTC16_Sheet1.Cells[d, 0].Text = AMTCScheduleAYwise.AssYr;
					sprSchAMTC16_Sheet1.Cells[d, 1].Text = Conversions.ToString(AMTCScheduleAYwise.AmtCreditFwd);
					sprSchAMTC16_Sheet1.Cells[d, 2].Text = Conversions.ToString(AMTCScheduleAYwise.AmtCreditSetOfEy);
					sprSchAMTC16_Sheet1.Cells[d, 3].Text = Conversions.ToString(AMTCScheduleAYwise.AmtCreditBalBroughtFwd);
					sprSchAMTC16_Sheet1.Cells[d, 4].Text = Conversions.ToString(AMTCScheduleAYwise.AmtCreditUtilized);
					sprSchAMTC16_Sheet1.Cells[d, 5].Text = Conversions.ToString(AMTCScheduleAYwise.BalAmtCreditCarryFwd);
					d = (short)(d + 1);
				}
			}

			sprSchAMTC16_Sheet1.Cells[20, 1].Text = Conversions.ToString(ITR3.ScheduleAMTC.CurrYrAmtCreditFwd);
			sprSchAMTC16_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.CurrYrCreditCarryFwd);
			sprSchAMTC16_Sheet1.Cells[21, 1].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotAMTGross);
			sprSchAMTC16_Sheet1.Cells[21, 2].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotSetOffEys);
			sprSchAMTC16_Sheet1.Cells[21, 3].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotBalBF);
			sprSchAMTC16_Sheet1.Cells[21, 4].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotAmtCreditUtilisedCY);
			sprSchAMTC16_Sheet1.Cells[21, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TotBalAMTCreditCF);
			sprSchAMTC16_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.TaxSection115JD);
			sprSchAMTC16_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR3.ScheduleAMTC.AmtLiabilityAvailable);
		}

        private void ImportSchedule80GGA(ref ITR3JSon ITR3)
		{
			short a;
			if ((ITR3.Schedule80GGA != null) && (ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev != null))
			{
				a = 0;
				foreach (var SchDetail in ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
				{
					if (a >= spr80GGA_Sheet1.RowCount - 1)
						spr80GGA_Sheet1.RowCount += 1;
					spr80GGA_Sheet1.Cells[a, 0].Value = SchDetail.RelevantClauseUndrDedClaimed;
					spr80GGA_Sheet1.Cells[a, 1].Text = SchDetail.NameOfDonee;
					spr80GGA_Sheet1.Cells[a, 2].Text = SchDetail.AddressDetail.AddrDetail;
					spr80GGA_Sheet1.Cells[a, 3].Text = SchDetail.AddressDetail.CityOrTownOrDistrict;
					spr80GGA_Sheet1.Cells[a, 4].Text = TPITRMod1.DecodeState(SchDetail.AddressDetail.StateCode);
					spr80GGA_Sheet1.Cells[a, 5].Text = Conversions.ToString(SchDetail.AddressDetail.PinCode);
					spr80GGA_Sheet1.Cells[a, 6].Text = SchDetail.DoneePAN;
					spr80GGA_Sheet1.Cells[a, 7].Text = Conversions.ToString(SchDetail.DonationAmtCash);
					spr80GGA_Sheet1.Cells[a, 8].Text = Conversions.ToString(SchDetail.DonationAmtOtherMode);
					spr80GGA_Sheet1.Cells[a, 9].Text = Conversions.ToString(SchDetail.DonationAmt);
					spr80GGA_Sheet1.Cells[a, 10].Text = Conversions.ToString(SchDetail.EligibleDonationAmt);
					a = (short)(a + 1);
				}
			}
			spr80GGA_Change(null, null);
		}

	}
}
