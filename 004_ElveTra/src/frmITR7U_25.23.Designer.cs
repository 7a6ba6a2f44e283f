using System.Drawing.Drawing2D;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7U_25 : Form
	{

		private void ImportScheduleOS(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
		{
			checked
			{
				if (ITR7.ScheduleOS != null)
				{
					if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse != null)
					{
						txtOtherGrossIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
						txtDividendsIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
						txtDividend22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
						txtDividend22f.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
						txtDividendOthThan22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
						txtInterestIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
						txtOSbnksaving.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
						txtOSTermDeposit.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
						txtOSTaxRefund.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
						txtOSPassInc.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
						txtOSotherinterest.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
						txtRentalIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
						txtTot562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
						txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
						txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
						txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
						txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
						txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
						txtOSIncDisallwnExmpUs10.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10);
						txtOSOthers.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
						if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc != null && ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls != null)
						{
							i = 0;
							foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson item in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
							{
								if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= sprOSOther_Sheet1.RowCount - 1)
								{
									sprOSOther_Sheet1.RowCount++;
								}
								sprOSOther_Sheet1.Cells[i, 0].Value = item.OthNatOfInc;
								sprOSOther_Sheet1.Cells[i, 1].Value = item.OthAmount;
								i++;
							}
						}
						txtOSTotSI.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
						txtWinningFromLotteries.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
						txtOSTot115BBE.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
						txtOS68.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
						txtOS69.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
						txtOS69A.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
						txtOS69B.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
						txtOS69C.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
						txtOS69D.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
						txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
						if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls != null)
						{
							i = 0;
							foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson item2 in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
							{
								if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= sprOSSI_Sheet1.RowCount - 1)
								{
									sprOSSI_Sheet1.RowCount++;
								}
								sprOSSI_Sheet1.Cells[i, 0].Value = item2.SourceDescription;
								sprOSSI_Sheet1.Cells[i, 1].Value = item2.SourceAmount;
								i++;
							}
						}
						txtOS_SI_PassIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
						if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls != null)
						{
							i = 0;
							foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson item3 in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
							{
								if (i >= sprOSPTI_Sheet1.RowCount - 1)
								{
									sprOSPTI_Sheet1.RowCount++;
								}
								sprOSPTI_Sheet1.Cells[i, 0].Value = item3.SourceDescription;
								sprOSPTI_Sheet1.Cells[i, 1].Value = item3.SourceAmount;
								i++;
							}
						}
						if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS != null && ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA != null)
						{
							txtDTAA.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate);
							if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS != null)
							{
								i = 0;
								foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson item4 in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
								{
									if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Count >= sprOS2_Sheet1.RowCount - 1)
									{
										sprOS2_Sheet1.RowCount++;
									}
									sprOS2_Sheet1.Cells[i, 0].Value = item4.DTAAamt;
									sprOS2_Sheet1.Cells[i, 1].Text = item4.NatureOfIncome;
									sprOS2_Sheet1.Cells[i, 2].Text = item4.countryname;
									sprOS2_Sheet1.Cells[i, 3].Text = item4.CountryCode;
									sprOS2_Sheet1.Cells[i, 4].Text = item4.DTAAarticle;
									sprOS2_Sheet1.Cells[i, 5].Value = item4.RateAsPerTreaty;
									if (item4.TaxRescertifiedFlag != null)
									{
										sprOS2_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(item4.TaxRescertifiedFlag, "Y", TextCompare: false) == 0, "Yes", "No"));
									}
									sprOS2_Sheet1.Cells[i, 7].Value = item4.ItemNoincl;
									if (item4.ItemNoincl != null)
									{
										sprOS2_Sheet1.Cells[i, 7].Value = item4.ItemNoincl;
									}
									sprOS2_Sheet1.Cells[i, 8].Value = item4.RateAsPerITAct;
									sprOS2_Sheet1.Cells[i, 9].Value = item4.ApplicableRate;
									i++;
								}
							}
						}
						if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions != null)
						{
							txtExpensesSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
							txtDepreciationSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
							txtUsrIntExp57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
							txtIntExp57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
							txtTotalSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
						}
						txtOSDed58.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
						txtOSDed59.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
						txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
					}
					txtOtherIncomeOthSource.Text = Conversions.ToString(ITR7.ScheduleOS.TotOthSrcNoRaceHorse);
					if (ITR7.ScheduleOS.IncFromOwnHorse != null)
					{
						txtReceiptRaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.Receipts);
						txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57);
						txtOSDed58RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
						txtOSDed59RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
						txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
					}
					if (ITR7.ScheduleOS.IncFrmLottery != null && ITR7.ScheduleOS.IncFrmLottery.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[0, 1].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[0, 2].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[0, 3].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[0, 4].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[0, 5].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3;
					}
					if (ITR7.ScheduleOS.IncFrmOnGames != null && ITR7.ScheduleOS.IncFrmOnGames.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[1, 1].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[1, 2].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[1, 3].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[1, 4].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[1, 5].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3;
					}
					if (ITR7.ScheduleOS.DividendIncUs115BBDA != null && ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[2, 1].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[2, 2].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[2, 3].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[2, 4].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[2, 5].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3;
					}
					if (ITR7.ScheduleOS.DividendIncUs115A1ai != null && ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[3, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[3, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[3, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[3, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[3, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
					}
					if (ITR7.ScheduleOS.DividendIncUs115A1aA != null && ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[4, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[4, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[4, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[4, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[4, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
					}
					if (ITR7.ScheduleOS.DividendIncUs115AC != null && ITR7.ScheduleOS.DividendIncUs115AC.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[5, 1].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[5, 2].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[5, 3].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[5, 4].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[5, 5].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
					}
					if (ITR7.ScheduleOS.DividendIncUs115AD1iDiv != null && ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[6, 1].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[6, 2].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[6, 3].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[6, 4].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[6, 5].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
					}
					if (ITR7.ScheduleOS.DividendDTAA != null && ITR7.ScheduleOS.DividendDTAA.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[7, 1].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[7, 2].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[7, 3].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[7, 4].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[7, 5].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3;
					}
					if (ITR7.ScheduleOS.DividendIncUs115BBDAaiii != null && ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange != null)
					{
						sprOSAccruDtls_Sheet1.Cells[8, 1].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6;
						sprOSAccruDtls_Sheet1.Cells[8, 2].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9;
						sprOSAccruDtls_Sheet1.Cells[8, 3].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12;
						sprOSAccruDtls_Sheet1.Cells[8, 4].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3;
						sprOSAccruDtls_Sheet1.Cells[8, 5].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3;
					}
				}
			}
		}
	}
}
