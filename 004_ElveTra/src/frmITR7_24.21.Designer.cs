using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private int i;

        private void ImportScheduleOS(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            if ((Information.IsNothing(ITR7.ScheduleOS) == false))
            {
                if ((Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse) == false))
                {
                    this.txtOtherGrossIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
                    this.txtDividendsIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
                    this.txtDividend22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
                    this.txtDividendOthThan22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
                    this.txtInterestIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
                    this.txtOSbnksaving.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
                    this.txtOSTermDeposit.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
                    this.txtOSTaxRefund.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
                    this.txtOSPassInc.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
                    this.txtOSotherinterest.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
                    this.txtRentalIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
                    this.txtTot562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
                    this.txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
                    this.txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
                    this.txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
                    this.txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
                    this.txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
                    this.txtOSIncDisallwnExmpUs10.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10);
                    this.txtOSOthers.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
                    if ((Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc) == false) && (Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls) == false))
                    {
                        this.i = 0;
                        foreach (var OthersIncDtls in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                        {
                            if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= (this.sprOSOther_Sheet1.RowCount - 1))
                                this.sprOSOther_Sheet1.RowCount += 1;
                            this.sprOSOther_Sheet1.Cells[i, 0].Value = OthersIncDtls.OthNatOfInc;
                            this.sprOSOther_Sheet1.Cells[i, 1].Value = OthersIncDtls.OthAmount;
                            this.i += 1;
                        }
                    }
                    this.txtOSTotSI.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
                    this.txtWinningFromLotteries.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
                    this.txtOSTot115BBE.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
                    this.txtOS68.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
                    this.txtOS69.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
                    this.txtOS69A.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
                    this.txtOS69B.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
                    this.txtOS69C.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
                    this.txtOS69D.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
                    this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
                    if ((Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls) == false))
                    {
                        this.i = 0;
                        foreach (var OthersGrossDtls in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                        {
                            if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= (this.sprOSSI_Sheet1.RowCount - 1))
                                this.sprOSSI_Sheet1.RowCount += 1;
                            this.sprOSSI_Sheet1.Cells[i, 0].Value = OthersGrossDtls.SourceDescription;
                            this.sprOSSI_Sheet1.Cells[i, 1].Value = OthersGrossDtls.SourceAmount;
                            this.i += 1;
                        }
                    }
                    this.txtOS_SI_PassIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
                    if ((Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls) == false))
                    {
                        this.i = 0;
                        foreach (var PTIOthersGrossDtls in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                        {
                            if (i >= (this.sprOSPTI_Sheet1.RowCount - 1))
                                this.sprOSPTI_Sheet1.RowCount += 1;
                            this.sprOSPTI_Sheet1.Cells[i, 0].Value = PTIOthersGrossDtls.SourceDescription;
                            this.sprOSPTI_Sheet1.Cells[i, 1].Value = PTIOthersGrossDtls.SourceAmount;
                            this.i += 1;
                        }
                    }
                    if ((Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) == false) && (Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA) == false))
                    {
                        this.txtDTAA.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate);
                        if ((Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS) == false))
                        {
                            this.i = 0;
                            foreach (var NRIDTAADtlsSchOS in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                            {
                                if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Count >= (this.sprOS2_Sheet1.RowCount - 1))
                                    this.sprOS2_Sheet1.RowCount += 1;
                                this.sprOS2_Sheet1.Cells[i, 0].Value = NRIDTAADtlsSchOS.DTAAamt;
                                this.sprOS2_Sheet1.Cells[i, 1].Text = NRIDTAADtlsSchOS.NatureOfIncome;
                                this.sprOS2_Sheet1.Cells[i, 2].Text = NRIDTAADtlsSchOS.countryname;
                                this.sprOS2_Sheet1.Cells[i, 3].Text = NRIDTAADtlsSchOS.CountryCode;
                                this.sprOS2_Sheet1.Cells[i, 4].Text = NRIDTAADtlsSchOS.DTAAarticle;
                                this.sprOS2_Sheet1.Cells[i, 5].Value = NRIDTAADtlsSchOS.RateAsPerTreaty;
                                if ((Information.IsNothing(NRIDTAADtlsSchOS.TaxRescertifiedFlag) == false))
                                {
                                    this.sprOS2_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(NRIDTAADtlsSchOS.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                                }
                                this.sprOS2_Sheet1.Cells[i, 7].Value = NRIDTAADtlsSchOS.ItemNoincl;
                                if ((Information.IsNothing(NRIDTAADtlsSchOS.ItemNoincl) == false))
                                {
                                    this.sprOS2_Sheet1.Cells[i, 7].Value = NRIDTAADtlsSchOS.ItemNoincl;
                                }
                                this.sprOS2_Sheet1.Cells[i, 8].Value = NRIDTAADtlsSchOS.RateAsPerITAct;
                                this.sprOS2_Sheet1.Cells[i, 9].Value = NRIDTAADtlsSchOS.ApplicableRate;
                                this.i += 1;
                            }
                        }
                    }
                    if ((Information.IsNothing(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions) == false))
                    {
                        this.txtExpensesSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
                        this.txtDepreciationSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
                        this.txtUsrIntExp57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
                        this.txtIntExp57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
                        this.txtTotalSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
                    }
                    this.txtOSDed58.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
                    this.txtOSDed59.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
                    this.txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
                }
                this.txtOtherIncomeOthSource.Text = Conversions.ToString(ITR7.ScheduleOS.TotOthSrcNoRaceHorse);
                if ((Information.IsNothing(ITR7.ScheduleOS.IncFromOwnHorse) == false))
                {
                    this.txtReceiptRaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.Receipts);
                    this.txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57);
                    this.txtOSDed58RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                    this.txtOSDed59RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                    this.txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
                }
                if ((Information.IsNothing(ITR7.ScheduleOS.IncFrmLottery) == false) && (Information.IsNothing(ITR7.ScheduleOS.IncFrmLottery.DateRange) == false))
                {
                    this.sprOSAccruDtls_Sheet1.Cells[0, 1].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6;
                    this.sprOSAccruDtls_Sheet1.Cells[0, 2].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9;
                    this.sprOSAccruDtls_Sheet1.Cells[0, 3].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12;
                    this.sprOSAccruDtls_Sheet1.Cells[0, 4].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3;
                    this.sprOSAccruDtls_Sheet1.Cells[0, 5].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3;
                }
                if ((Information.IsNothing(ITR7.ScheduleOS.IncFrmOnGames) == false) && (Information.IsNothing(ITR7.ScheduleOS.IncFrmOnGames.DateRange) == false))
                {
                    this.sprOSAccruDtls_Sheet1.Cells[1, 1].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6;
                    this.sprOSAccruDtls_Sheet1.Cells[1, 2].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9;
                    this.sprOSAccruDtls_Sheet1.Cells[1, 3].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12;
                    this.sprOSAccruDtls_Sheet1.Cells[1, 4].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3;
                    this.sprOSAccruDtls_Sheet1.Cells[1, 5].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3;
                }
                if ((Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115BBDA) == false) && (Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange) == false))
                {
                    this.sprOSAccruDtls_Sheet1.Cells[2, 1].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6;
                    this.sprOSAccruDtls_Sheet1.Cells[2, 2].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9;
                    this.sprOSAccruDtls_Sheet1.Cells[2, 3].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12;
                    this.sprOSAccruDtls_Sheet1.Cells[2, 4].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3;
                    this.sprOSAccruDtls_Sheet1.Cells[2, 5].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3;
                }
                if ((Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115A1ai) == false) && (Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange) == false))
                {
                    this.sprOSAccruDtls_Sheet1.Cells[3, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6;
                    this.sprOSAccruDtls_Sheet1.Cells[3, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
                    this.sprOSAccruDtls_Sheet1.Cells[3, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
                    this.sprOSAccruDtls_Sheet1.Cells[3, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
                    this.sprOSAccruDtls_Sheet1.Cells[3, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
                }
                if ((Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115A1aA) == false) && (Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange) == false))
                {
                    this.sprOSAccruDtls_Sheet1.Cells[4, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6;
                    this.sprOSAccruDtls_Sheet1.Cells[4, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
                    this.sprOSAccruDtls_Sheet1.Cells[4, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
                    this.sprOSAccruDtls_Sheet1.Cells[4, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
                    this.sprOSAccruDtls_Sheet1.Cells[4, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
                }
                if ((Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115AC) == false) && (Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115AC.DateRange) == false))
                {
                    this.sprOSAccruDtls_Sheet1.Cells[5, 1].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6;
                    this.sprOSAccruDtls_Sheet1.Cells[5, 2].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
                    this.sprOSAccruDtls_Sheet1.Cells[5, 3].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
                    this.sprOSAccruDtls_Sheet1.Cells[5, 4].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
                    this.sprOSAccruDtls_Sheet1.Cells[5, 5].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
                }
                if ((Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115AD1iDiv) == false) && (Information.IsNothing(ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange) == false))
                {
                    this.sprOSAccruDtls_Sheet1.Cells[6, 1].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
                    this.sprOSAccruDtls_Sheet1.Cells[6, 2].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
                    this.sprOSAccruDtls_Sheet1.Cells[6, 3].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
                    this.sprOSAccruDtls_Sheet1.Cells[6, 4].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
                    this.sprOSAccruDtls_Sheet1.Cells[6, 5].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
                }
                if ((Information.IsNothing(ITR7.ScheduleOS.DividendDTAA) == false) && (Information.IsNothing(ITR7.ScheduleOS.DividendDTAA.DateRange) == false))
                {
                    this.sprOSAccruDtls_Sheet1.Cells[7, 1].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6;
                    this.sprOSAccruDtls_Sheet1.Cells[7, 2].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9;
                    this.sprOSAccruDtls_Sheet1.Cells[7, 3].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12;
                    this.sprOSAccruDtls_Sheet1.Cells[7, 4].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3;
                    this.sprOSAccruDtls_Sheet1.Cells[7, 5].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3;
                }
            }
        }
    }
}
