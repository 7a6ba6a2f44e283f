using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static Microsoft.VisualBasic.Conversion;
using static Microsoft.VisualBasic.Strings;

namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{

		private void ImportScheduleOS(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			if (!(ITR6.ScheduleOS is null))
			{
				txtOtherGrossIncome.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
				txtDividendsIncome.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
				txtDividendOthThan22e.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
				txtDividend22e.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
				txtInterestIncome.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
				txtOSbnksaving.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
				txtOSTermDeposit.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
				txtOSTaxRefund.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
				txtOSPassInc.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
				txtOSotherinterest.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
				txtRentalIncome.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
				txtTot562x.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
				txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
				txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
				txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
				txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
				txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
				txtOS562xii.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
				txtOSOthers.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
				// BECAUSE OF POSSIBILTIES OF MULTIPLE OTHER SOURCE 
				short IncOthOldSource;
				IncOthOldSource = 0;
				if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc is null))
				{
					foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.IncOthThanOwnRaceHorseJSon.OthersIncJson.OthersIncDtlOSJson othSrc in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
					{
						if (IncOthOldSource >= sprOSOther_Sheet1.RowCount - 1)
							sprOSOther_Sheet1.RowCount += 1;

						sprOSOther_Sheet1.Cells[IncOthOldSource, 0].Value = othSrc.OthNatOfInc;
						sprOSOther_Sheet1.Cells[IncOthOldSource, 1].Text = Conversions.ToString(othSrc.OthAmount);
						IncOthOldSource = (short)(IncOthOldSource + 1);
					}
				}

				txtOSTotSI.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
				txtWinningFromLotteries.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
				txtWinningfromgame115BBJ.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
				txtOSTot115BBE.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
				txtOS68.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
				txtOS69.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
				txtOS69A.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
				txtOS69B.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
				txtOS69C.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
				txtOS69D.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
				txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
				if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls is null))
				{
					foreach (var OthrGross in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
					{
						IncOthOldSource = (short)sprOSSI_Sheet1.NonEmptyRowCount;
						if (IncOthOldSource < 0)
							IncOthOldSource = 0;
						if (IncOthOldSource >= sprOSSI_Sheet1.RowCount - 1)
							sprOSSI_Sheet1.RowCount += 1;
						sprOSSI_Sheet1.Cells[IncOthOldSource, 0].Value = OthrGross.SourceDescription;
						sprOSSI_Sheet1.Cells[IncOthOldSource, 1].Text = Conversions.ToString(OthrGross.SourceAmount);
					}
				}

				txtOS_SI_PassIncome.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
				IncOthOldSource = 0;
				if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls is null))
				{
					foreach (var PTIothIncome in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
					{
						if (IncOthOldSource >= sprOSPTI_Sheet1.RowCount - 1)
							sprOSPTI_Sheet1.RowCount += 1;

						sprOSPTI_Sheet1.Cells[IncOthOldSource, 0].Value = PTIothIncome.SourceDescription;
						sprOSPTI_Sheet1.Cells[IncOthOldSource, 1].Text = PTIothIncome.SourceAmount;
						IncOthOldSource = (short)(IncOthOldSource + 1);
					}
				}

				if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS is null))
				{
					txtDTAA.Text = Conversions.ToString(Val(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs));
				}

				i = 0;
				if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS is null))
				{
					if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA is null))
					{
						foreach (var DTAADtls in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
						{
							if (i >= sprOS2_Sheet1.RowCount - 1)
								sprOS2_Sheet1.RowCount += 1;

							sprOS2_Sheet1.Cells[i, 0].Text = Conversions.ToString(DTAADtls.DTAAamt);
							sprOS2_Sheet1.Cells[i, 1].Text = DTAADtls.NatureOfIncome;
							sprOS2_Sheet1.Cells[i, 2].Text = DTAADtls.CountryName;
							sprOS2_Sheet1.Cells[i, 3].Text = DTAADtls.CountryCodeExcludingIndia;
							sprOS2_Sheet1.Cells[i, 4].Text = DTAADtls.DTAAarticle;
							sprOS2_Sheet1.Cells[i, 5].Text = Conversions.ToString(DTAADtls.RateAsPerTreaty);
							sprOS2_Sheet1.Cells[i, 6].Text = DTAADtls.TaxRescertifiedFlag;
							if (DTAADtls.SecITAct == "5A1bB")
							{
								sprOS2_Sheet1.Cells[i, 7].Value = "5A1bA";
							}
							else
							{
								sprOS2_Sheet1.Cells[i, 7].Value = DTAADtls.SecITAct;
							}

							sprOS2_Sheet1.Cells[i, 8].Text = Conversions.ToString(DTAADtls.RateAsPerITAct);
							sprOS2_Sheet1.Cells[i, 9].Text = Conversions.ToString(DTAADtls.ApplicableRate);

							i += 1;
						}
					}
				}

				txtExpensesSec57.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
				txtDepreciationSec57.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
				txtTotalSec57.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
				txtOSDed58.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
				txtOSDed59.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
				txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
				txtOtherIncomeOthSource.Text = Conversions.ToString(ITR6.ScheduleOS.TotOthSrcNoRaceHorse);
				//OWN RACE HORSE SECTION ===================================================================
				if (!(ITR6.ScheduleOS.IncFromOwnHorse is null))
				{
					txtReceiptRaceHorse.Text = Conversions.ToString(ITR6.ScheduleOS.IncFromOwnHorse.Receipts);
					txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR6.ScheduleOS.IncFromOwnHorse.DeductSec57);
					txtOSDed58RaceHor.Text = Conversions.ToString(ITR6.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
					txtOSDed59RaceHor.Text = Conversions.ToString(ITR6.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
					txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR6.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
				}

				// accrual details
				// 115BBDA Dividend
				if (!(ITR6.ScheduleOS.DividendIncUs115BBDA is null))
				{
					sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
					sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
					sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
					sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
					sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
				}
				// Lottery
				if (!(ITR6.ScheduleOS.IncFrmLottery is null))
				{
					sprOSAccruDtls_Sheet1.Cells[0, 1].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[0, 2].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[0, 3].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[0, 4].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[0, 5].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3;
				}

				// 115BBDA Dividend
				if (!(ITR6.ScheduleOS.DividendIncUs115BBDA is null))
				{
					sprOSAccruDtls_Sheet1.Cells[1, 1].Value = ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[1, 2].Value = ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[1, 3].Value = ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[1, 4].Value = ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[1, 5].Value = ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3;
				}

				// 115A1a1AI - Dividend
				if (!(ITR6.ScheduleOS.DividendIncUs115A1ai is null))
				{
					sprOSAccruDtls_Sheet1.Cells[2, 1].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[2, 2].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[2, 3].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[2, 4].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[2, 5].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
				}

				// 115AC - Dividend
				if (!(ITR6.ScheduleOS.DividendIncUs115AC is null))
				{
					sprOSAccruDtls_Sheet1.Cells[3, 1].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[3, 2].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[3, 3].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[3, 4].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[3, 5].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
				}

				// 115AD1i - Dividend
				if (!(ITR6.ScheduleOS.DividendIncUs115AD1iDiv is null))
				{
					sprOSAccruDtls_Sheet1.Cells[4, 1].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[4, 2].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[4, 3].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[4, 4].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[4, 5].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
				}

				// 115AD1I
				if (!(ITR6.ScheduleOS.DividendIncUs115AD1IBd is null))
				{
					sprOSAccruDtls_Sheet1.Cells[5, 1].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[5, 2].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[5, 3].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[5, 4].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[5, 5].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3;
				}

				// DTAA 
				if (!(ITR6.ScheduleOS.DividendDTAA is null))
				{
					sprOSAccruDtls_Sheet1.Cells[6, 1].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[6, 2].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[6, 3].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[6, 4].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[6, 5].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3;
				}

				// 115BBJ - winning from games
				if (!(ITR6.ScheduleOS.IncFrmOnGames is null))
				{
					sprOSAccruDtls_Sheet1.Cells[7, 1].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[7, 2].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[7, 3].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[7, 4].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[7, 5].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3;
				}

				// 115A1aA
				if (!(ITR6.ScheduleOS.DividendIncUs115A1aA is null))
				{
					sprOSAccruDtls_Sheet1.Cells[8, 1].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6;
					sprOSAccruDtls_Sheet1.Cells[8, 2].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
					sprOSAccruDtls_Sheet1.Cells[8, 3].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
					sprOSAccruDtls_Sheet1.Cells[8, 4].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
					sprOSAccruDtls_Sheet1.Cells[8, 5].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
				}
			}
		}
	}
}
