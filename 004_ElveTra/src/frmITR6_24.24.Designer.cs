using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{
		private void ImportScheduleOS(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			short j;
			if (!ReferenceEquals(ITR6.ScheduleOS, null))
			{
					{ var withBlock = ITR6.ScheduleOS;
						txtOtherGrossIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
						txtDividendsIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.DividendGross);
						txtDividendOthThan22e.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.DividendOthThan22e);
						txtDividend22e.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Dividend22e);
						txtInterestIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.InterestGross);
						txtOSbnksaving.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
						txtOSTermDeposit.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
						txtOSTaxRefund.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
						txtOSPassInc.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
						txtOSotherinterest.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IntrstFrmOthers);
						txtRentalIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
						txtTot562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Tot562x);
						txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
						txtimmovpropwithoutcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
						txtimmovpropinadeqcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
						txtanyotherpropwithoutcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
						txtanyotherpropinadeqcons562x.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
						txtOS562xii.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
						txtOSOthers.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.AnyOtherIncome);
						j = 0;
						if (!ReferenceEquals(withBlock.IncOthThanOwnRaceHorse.OthersInc, null))
						{
							foreach (var withBlock_1 in withBlock.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
							{
								if (j >= checked(sprOSOther_Sheet1.RowCount - 1))
								{
									sprOSOther_Sheet1.RowCount = checked(sprOSOther_Sheet1.RowCount + 1);
								}

								sprOSOther_Sheet1.Cells[(int) j, 0].Value = withBlock_1.OthNatOfInc;
								sprOSOther_Sheet1.Cells[(int) j, 1].Text = Conversions.ToString(withBlock_1.OthAmount);
								j = checked((short) (j + 1));
							}
						}

						txtOSTotSI.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
						txtWinningFromLotteries.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
						txtWinningfromgame115BBJ.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
						txtOSTot115BBE.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
						txtOS68.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.CashCreditsUs68);
						txtOS69.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
						txtOS69A.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
						txtOS69B.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
						txtOS69C.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
						txtOS69D.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
						txtIncChrgAtSpecialRate.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.OthersGross);
						if (!ReferenceEquals(withBlock.IncOthThanOwnRaceHorse.OthersGrossDtls, null))
						{
							foreach (var withBlock_3 in withBlock.IncOthThanOwnRaceHorse.OthersGrossDtls)
							{
								j = checked((short) (sprOSSI_Sheet1.NonEmptyRowCount));
								if (j < 0)
								{
									j = 0;
								}

								if (j >= checked(sprOSSI_Sheet1.RowCount - 1))
								{
									sprOSSI_Sheet1.RowCount = checked(sprOSSI_Sheet1.RowCount + 1);
								}

								sprOSSI_Sheet1.Cells[(int) j, 0].Value = withBlock_3.SourceDescription;
								sprOSSI_Sheet1.Cells[(int) j, 1].Text = Conversions.ToString(withBlock_3.SourceAmount);
							}
						}

						txtOS_SI_PassIncome.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
						j = 0;
						if (!ReferenceEquals(withBlock.IncOthThanOwnRaceHorse.PTIOthersGrossDtls, null))
						{
							foreach (var withBlock_5 in withBlock.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
							{
								if (j >= checked(sprOSPTI_Sheet1.RowCount - 1))
								{
									sprOSPTI_Sheet1.RowCount = checked(sprOSPTI_Sheet1.RowCount + 1);
								}

								sprOSPTI_Sheet1.Cells[(int) j, 0].Value = withBlock_5.SourceDescription;
								sprOSPTI_Sheet1.Cells[(int) j, 1].Text = withBlock_5.SourceAmount;
								j = checked((short) (j + 1));
							}
						}

						if (!ReferenceEquals(withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS, null))
							txtDTAA.Text = Conversions.ToString(Conversion.Val(withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs));

						i = 0;
						if (!ReferenceEquals(withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS, null) && !ReferenceEquals(withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA, null))
						{
							foreach (var withBlock_7 in withBlock.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
							{
								if (i >= checked(sprOS2_Sheet1.RowCount - 1))
								{
									sprOS2_Sheet1.RowCount = checked(sprOS2_Sheet1.RowCount + 1);
								}

								sprOS2_Sheet1.Cells[i, 0].Text = Conversions.ToString(withBlock_7.DTAAamt);
								sprOS2_Sheet1.Cells[i, 1].Text = withBlock_7.NatureOfIncome;
								sprOS2_Sheet1.Cells[i, 2].Text = withBlock_7.CountryName;
								sprOS2_Sheet1.Cells[i, 3].Text = withBlock_7.CountryCodeExcludingIndia;
								sprOS2_Sheet1.Cells[i, 4].Text = withBlock_7.DTAAarticle;
								sprOS2_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock_7.RateAsPerTreaty);
								sprOS2_Sheet1.Cells[i, 6].Text = withBlock_7.TaxRescertifiedFlag;
								if (Operators.CompareString(withBlock_7.SecITAct, "5A1bB", false) == 0)
								{
									sprOS2_Sheet1.Cells[i, 7].Value = "5A1bA";
								}
								else
								{
									sprOS2_Sheet1.Cells[i, 7].Value = withBlock_7.SecITAct;
								}

								sprOS2_Sheet1.Cells[i, 8].Text = Conversions.ToString(withBlock_7.RateAsPerITAct);
								sprOS2_Sheet1.Cells[i, 9].Text = Conversions.ToString(withBlock_7.ApplicableRate);
								i = checked(i + 1);
							}
						}

						txtExpensesSec57.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Deductions.Expenses);
						txtDepreciationSec57.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Deductions.Depreciation);
						txtTotalSec57.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
						txtOSDed58.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
						txtOSDed59.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
						txtIncomeFrmOthSrc.Text = Conversions.ToString(withBlock.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
						txtOtherIncomeOthSource.Text = Conversions.ToString(withBlock.TotOthSrcNoRaceHorse);
						if (!ReferenceEquals(withBlock.IncFromOwnHorse, null))
						{
							txtReceiptRaceHorse.Text = Conversions.ToString(withBlock.IncFromOwnHorse.Receipts);
							txtDeductionSec57RaceHorse.Text = Conversions.ToString(withBlock.IncFromOwnHorse.DeductSec57);
							txtOSDed58RaceHor.Text = Conversions.ToString(withBlock.IncFromOwnHorse.AmtNotDeductibleUs58);
							txtOSDed59RaceHor.Text = Conversions.ToString(withBlock.IncFromOwnHorse.ProfitChargTaxUs59);
							txtBalanceRaceHorseIncome.Text = Conversions.ToString(withBlock.IncFromOwnHorse.BalanceOwnRaceHorse);
						}

						if (!ReferenceEquals(withBlock.DividendIncUs115BBDA, null))
						{
							sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Upto15Of6);
							sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
							sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
							sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
							sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(withBlock.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
						}

						if (!ReferenceEquals(withBlock.IncFrmLottery, null))
						{
							sprOSAccruDtls_Sheet1.Cells[0, 1].Value = withBlock.IncFrmLottery.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[0, 2].Value = withBlock.IncFrmLottery.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[0, 3].Value = withBlock.IncFrmLottery.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[0, 4].Value = withBlock.IncFrmLottery.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[0, 5].Value = withBlock.IncFrmLottery.DateRange.Up16Of3To31Of3;
						}

						if (!ReferenceEquals(withBlock.DividendIncUs115BBDA, null))
						{
							sprOSAccruDtls_Sheet1.Cells[1, 1].Value = withBlock.DividendIncUs115BBDA.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[1, 2].Value = withBlock.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[1, 3].Value = withBlock.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[1, 4].Value = withBlock.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[1, 5].Value = withBlock.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3;
						}

						if (!ReferenceEquals(withBlock.DividendIncUs115A1ai, null))
						{
							sprOSAccruDtls_Sheet1.Cells[2, 1].Value = withBlock.DividendIncUs115A1ai.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[2, 2].Value = withBlock.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[2, 3].Value = withBlock.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[2, 4].Value = withBlock.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[2, 5].Value = withBlock.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
						}

						if (!ReferenceEquals(withBlock.DividendIncUs115AC, null))
						{
							sprOSAccruDtls_Sheet1.Cells[3, 1].Value = withBlock.DividendIncUs115AC.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[3, 2].Value = withBlock.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[3, 3].Value = withBlock.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[3, 4].Value = withBlock.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[3, 5].Value = withBlock.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
						}

						if (!ReferenceEquals(withBlock.DividendIncUs115AD1iDiv, null))
						{
							sprOSAccruDtls_Sheet1.Cells[4, 1].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[4, 2].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[4, 3].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[4, 4].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[4, 5].Value = withBlock.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
						}

						if (!ReferenceEquals(withBlock.DividendIncUs115AD1IBd, null))
						{
							sprOSAccruDtls_Sheet1.Cells[5, 1].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[5, 2].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[5, 3].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[5, 4].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[5, 5].Value = withBlock.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3;
						}

						if (!ReferenceEquals(withBlock.DividendDTAA, null))
						{
							sprOSAccruDtls_Sheet1.Cells[6, 1].Value = withBlock.DividendDTAA.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[6, 2].Value = withBlock.DividendDTAA.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[6, 3].Value = withBlock.DividendDTAA.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[6, 4].Value = withBlock.DividendDTAA.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[6, 5].Value = withBlock.DividendDTAA.DateRange.Up16Of3To31Of3;
						}

						if (!ReferenceEquals(withBlock.IncFrmOnGames, null))
						{
							sprOSAccruDtls_Sheet1.Cells[7, 1].Value = withBlock.IncFrmOnGames.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[7, 2].Value = withBlock.IncFrmOnGames.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[7, 3].Value = withBlock.IncFrmOnGames.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[7, 4].Value = withBlock.IncFrmOnGames.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[7, 5].Value = withBlock.IncFrmOnGames.DateRange.Up16Of3To31Of3;
						}

						if (!ReferenceEquals(withBlock.DividendIncUs115A1aA, null))
						{
							sprOSAccruDtls_Sheet1.Cells[8, 1].Value = withBlock.DividendIncUs115A1aA.DateRange.Upto15Of6;
							sprOSAccruDtls_Sheet1.Cells[8, 2].Value = withBlock.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
							sprOSAccruDtls_Sheet1.Cells[8, 3].Value = withBlock.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
							sprOSAccruDtls_Sheet1.Cells[8, 4].Value = withBlock.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
							sprOSAccruDtls_Sheet1.Cells[8, 5].Value = withBlock.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
						}
					}
			}
		}
	}
}
