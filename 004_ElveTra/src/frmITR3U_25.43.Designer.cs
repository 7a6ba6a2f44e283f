using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        private void ImportScheduleOS(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {

            txtOtherGrossIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
            txtDividendsIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
            txtDividendOthThan22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
            txtDividend22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
            txtDividend22f.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
            txtInterestIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
            txtOSbnksaving.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
            txtOSTermDeposit.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
            txtOSTaxRefund.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
            txtOSPassInc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
            txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso);
            txtIntrstSec10XISecondProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso);
            txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso);
            txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso);
            txtOSotherinterest.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);

            txtRentalIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
            txtTot562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
            txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
            txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
            txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
            txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
            txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
            txtFamilyPension.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension);
            txtOSNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS);
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS))
            {
                short x = 0;
                foreach (var item in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS)
                {
                    if (x >= sprOS89A_Sheet1.RowCount - 1)
                        sprOS89A_Sheet1.RowCount += 1;
                    sprOS89A_Sheet1.Cells[(int)x, 0].Text = clsITRItems.Get89ACountry(item.NOT89ACountrycode);
                    sprOS89A_Sheet1.Cells[(int)x, 1].Text = Conversions.ToString(item.NOT89AAmount);
                    x = (short)(x + 1);
                }
            }

            txtOSOthNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS);
            txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS);

            txtBussTrust56xii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
            txtLifeIsur56xiii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii);

            txtOSOthers.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
            short l = 0;
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc))
            {
                foreach (var item in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                {
                    if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= sprOSOther_Sheet1.RowCount - 1)
                        sprOSOther_Sheet1.RowCount += 1;
                    if (l >= sprOSOther_Sheet1.RowCount - 1)
                        sprOSOther_Sheet1.RowCount += 1;
                    sprOSOther_Sheet1.Cells[(int)l, 0].Text = item.OthNatOfInc;
                    sprOSOther_Sheet1.Cells[(int)l, 1].Text = Conversions.ToString(item.OthAmount);
                    l = (short)(l + 1);
                }
            }

            txtOSTotSI.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
            txtWinningFromLotteries.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
            txtWinningonlinegame.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
            txtOSTot115BBE.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
            txtOS68.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
            txtOS69.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
            txtOS69A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
            txtOS69B.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
            txtOS69C.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
            txtOS69D.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
            short k = 0;
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls))
            {
                foreach (var item in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
                {
                    cboOSPFAY.Text = item.AssessmentYear;
                    txtOSPFIncome.Text = Conversions.ToString(item.IncomeBenefit);
                    txtOSPFTax.Text = Conversions.ToString(item.TaxBenefit);
                }
            }

            txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
            k = (short)sprOSSI_Sheet1.NonEmptyRowCount;
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
            {
                foreach (var item in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                {
                    if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= sprOSSI_Sheet1.RowCount - 1)
                        sprOSSI_Sheet1.RowCount += 1;
                    if (k < 0)
                        k = 0;
                    if (k >= sprOSSI_Sheet1.RowCount - 1)
                        sprOSSI_Sheet1.RowCount += 1;
                    sprOSSI_Sheet1.Cells[(int)k, 0].Value = item.SourceDescription;
                    sprOSSI_Sheet1.Cells[(int)k, 1].Text = Conversions.ToString(item.SourceAmount);
                    k = (short)(k + 1);
                }
            }

            sprOSSI_Change((object)null, null);
            txtOS_SI_PassIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
            k = 0;
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS))
            {
                txtDTAA.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
            }

            k = 0;
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
            {
                foreach (var item in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                {
                    if (k >= sprOS2_Sheet1.RowCount - 1)
                        sprOS2_Sheet1.RowCount += 1;
                    sprOS2_Sheet1.Cells[(int)k, 0].Text = Conversions.ToString(item.DTAAamt);
                    sprOS2_Sheet1.Cells[(int)k, 1].Text = item.NatureOfIncome;
                    sprOS2_Sheet1.Cells[(int)k, 2].Text = item.CountryName;
                    sprOS2_Sheet1.Cells[(int)k, 3].Text = item.CountryCodeExcludingIndia;
                    sprOS2_Sheet1.Cells[(int)k, 4].Text = item.DTAAarticle;
                    sprOS2_Sheet1.Cells[(int)k, 5].Text = Conversions.ToString(item.RateAsPerTreaty);
                    sprOS2_Sheet1.Cells[(int)k, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(item.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                    sprOS2_Sheet1.Cells[(int)k, 7].Value = item.ItemNoincl;
                    sprOS2_Sheet1.Cells[(int)k, 8].Text = Conversions.ToString(item.RateAsPerITAct);
                    sprOS2_Sheet1.Cells[(int)k, 9].Text = Conversions.ToString(item.ApplicableRate);
                    k = (short)(k + 1);
                }
            }

            sprOS2_Change((object)null, null);
            txtExpensesSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
            txtDeductionUs57iia.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia);
            txtDepreciationSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
            txtTotalSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
            txtUsrIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
            txtIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
            txtOSDed58.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
            txtOSDed59.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
            txtIncreliefus89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS);
            txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
            txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleOS.TotOthSrcNoRaceHorse));

            if (!Information.IsNothing(ITR3.ScheduleOS.IncFromOwnHorse))
            {
                txtReceiptRaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.Receipts);
                txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57);
                txtOSDed58RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                txtOSDed59RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115BBDA))
            {
                sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.IncFrmLottery))
            {
                sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115A1ai))
            {
                sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115AC))
            {
                sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115ACA))
            {
                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115AD1i))
            {
                sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendDTAA))
            {
                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.NOT89A))
            {
                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.IncFrmOnGames))
            {
                sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);

            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115A1aA))
            {
                sprOSAccruDtls_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115BBDAaiii))
            {
                sprOSAccruDtls_Sheet1.Cells[10, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[10, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[10, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3);
            }

        }
    }
}
