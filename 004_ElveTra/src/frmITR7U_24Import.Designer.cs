using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR7U_24 : System.Windows.Forms.Form
{

    private void ImportScheduleOS(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
    {
        checked
        {
            if (Information.IsNothing(ITR7.ScheduleOS))
                return;
            if (!Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse))
            {
                txtOtherGrossIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
                txtDividendsIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
                txtDividend22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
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
                if (!Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc) && !Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson othersIncDtl in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                    {
                        if (Conversions.ToDouble(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count) >= sprOSOther_Sheet1.RowCount - 1)
                        {
                            sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1;
                        }
                        sprOSOther_Sheet1.Cells[i, 0].Value = othersIncDtl.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[i, 1].Value = othersIncDtl.OthAmount;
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
                if (!Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson othersGrossDtl in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                    {
                        if (Conversions.ToDouble(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count) >= sprOSSI_Sheet1.RowCount - 1)
                        {
                            sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1;
                        }
                        sprOSSI_Sheet1.Cells[i, 0].Value = othersGrossDtl.SourceDescription;
                        sprOSSI_Sheet1.Cells[i, 1].Value = othersGrossDtl.SourceAmount;
                        i++;
                    }
                }
                txtOS_SI_PassIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
                if (!Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson othersGrossDtl in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                    {
                        if (i >= sprOSPTI_Sheet1.RowCount - 1)
                        {
                            sprOSPTI_Sheet1.RowCount = sprOSPTI_Sheet1.RowCount + 1;
                        }
                        sprOSPTI_Sheet1.Cells[i, 0].Value = othersGrossDtl.SourceDescription;
                        sprOSPTI_Sheet1.Cells[i, 1].Value = othersGrossDtl.SourceAmount;
                        i++;
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) && !Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
                {
                    txtDTAA.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate);
                    if (!Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson nridtaaDtlsSchOS in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                        {
                            if (Conversions.ToDouble(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Count) >= sprOS2_Sheet1.RowCount - 1)
                            {
                                sprOS2_Sheet1.RowCount = sprOS2_Sheet1.RowCount + 1;
                            }
                            sprOS2_Sheet1.Cells[i, 0].Value = nridtaaDtlsSchOS.DTAAamt;
                            sprOS2_Sheet1.Cells[i, 1].Text = nridtaaDtlsSchOS.NatureOfIncome;
                            sprOS2_Sheet1.Cells[i, 2].Text = nridtaaDtlsSchOS.countryname;
                            sprOS2_Sheet1.Cells[i, 3].Text = nridtaaDtlsSchOS.CountryCode;
                            sprOS2_Sheet1.Cells[i, 4].Text = nridtaaDtlsSchOS.DTAAarticle;
                            sprOS2_Sheet1.Cells[i, 5].Value = nridtaaDtlsSchOS.RateAsPerTreaty;
                            if (!Information.IsNothing(nridtaaDtlsSchOS.TaxRescertifiedFlag))
                                sprOS2_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(nridtaaDtlsSchOS.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                            sprOS2_Sheet1.Cells[i, 7].Value = nridtaaDtlsSchOS.ItemNoincl;
                            if (!Information.IsNothing(nridtaaDtlsSchOS.ItemNoincl))
                                sprOS2_Sheet1.Cells[i, 7].Value = nridtaaDtlsSchOS.ItemNoincl;
                            sprOS2_Sheet1.Cells[i, 8].Value = nridtaaDtlsSchOS.RateAsPerITAct;
                            sprOS2_Sheet1.Cells[i, 9].Value = nridtaaDtlsSchOS.ApplicableRate;
                            i++;
                        }
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions))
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
            if (!Information.IsNothing(ITR7.ScheduleOS.IncFromOwnHorse))
            {
                txtReceiptRaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.Receipts);
                txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57);
                txtOSDed58RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                txtOSDed59RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
            }
            if (!Information.IsNothing(ITR7.ScheduleOS.IncFrmLottery) && !Information.IsNothing(ITR7.ScheduleOS.IncFrmLottery.DateRange))
            {
                sprOSAccruDtls_Sheet1.Cells[0, 1].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6;
                sprOSAccruDtls_Sheet1.Cells[0, 2].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9;
                sprOSAccruDtls_Sheet1.Cells[0, 3].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12;
                sprOSAccruDtls_Sheet1.Cells[0, 4].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3;
                sprOSAccruDtls_Sheet1.Cells[0, 5].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3;
            }
            if (!Information.IsNothing(ITR7.ScheduleOS.IncFrmOnGames) && !Information.IsNothing(ITR7.ScheduleOS.IncFrmOnGames.DateRange))
            {
                sprOSAccruDtls_Sheet1.Cells[1, 1].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6;
                sprOSAccruDtls_Sheet1.Cells[1, 2].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9;
                sprOSAccruDtls_Sheet1.Cells[1, 3].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12;
                sprOSAccruDtls_Sheet1.Cells[1, 4].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3;
                sprOSAccruDtls_Sheet1.Cells[1, 5].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3;
            }
            if (!Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115BBDA) && !Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange))
            {
                sprOSAccruDtls_Sheet1.Cells[2, 1].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6;
                sprOSAccruDtls_Sheet1.Cells[2, 2].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9;
                sprOSAccruDtls_Sheet1.Cells[2, 3].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12;
                sprOSAccruDtls_Sheet1.Cells[2, 4].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3;
                sprOSAccruDtls_Sheet1.Cells[2, 5].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3;
            }
            if (!Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115A1ai) && !Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange))
            {
                sprOSAccruDtls_Sheet1.Cells[3, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6;
                sprOSAccruDtls_Sheet1.Cells[3, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
                sprOSAccruDtls_Sheet1.Cells[3, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
                sprOSAccruDtls_Sheet1.Cells[3, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
                sprOSAccruDtls_Sheet1.Cells[3, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
            }
            if (!Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115A1aA) && !Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange))
            {
                sprOSAccruDtls_Sheet1.Cells[4, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6;
                sprOSAccruDtls_Sheet1.Cells[4, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
                sprOSAccruDtls_Sheet1.Cells[4, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
                sprOSAccruDtls_Sheet1.Cells[4, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
                sprOSAccruDtls_Sheet1.Cells[4, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
            }
            if (!Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115AC) && !Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115AC.DateRange))
            {
                sprOSAccruDtls_Sheet1.Cells[5, 1].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6;
                sprOSAccruDtls_Sheet1.Cells[5, 2].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
                sprOSAccruDtls_Sheet1.Cells[5, 3].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
                sprOSAccruDtls_Sheet1.Cells[5, 4].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
                sprOSAccruDtls_Sheet1.Cells[5, 5].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
            }
            if (!Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115AD1iDiv) && !Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange))
            {
                sprOSAccruDtls_Sheet1.Cells[6, 1].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
                sprOSAccruDtls_Sheet1.Cells[6, 2].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
                sprOSAccruDtls_Sheet1.Cells[6, 3].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
                sprOSAccruDtls_Sheet1.Cells[6, 4].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
                sprOSAccruDtls_Sheet1.Cells[6, 5].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
            }
            if (!Information.IsNothing(ITR7.ScheduleOS.DividendDTAA) && !Information.IsNothing(ITR7.ScheduleOS.DividendDTAA.DateRange))
            {
                sprOSAccruDtls_Sheet1.Cells[7, 1].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6;
                sprOSAccruDtls_Sheet1.Cells[7, 2].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9;
                sprOSAccruDtls_Sheet1.Cells[7, 3].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12;
                sprOSAccruDtls_Sheet1.Cells[7, 4].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3;
                sprOSAccruDtls_Sheet1.Cells[7, 5].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3;
            }
        }
    }
}
