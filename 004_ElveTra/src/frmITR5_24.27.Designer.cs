using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleESR_OS(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Import ScheduleESR deductions
            if (ITR5.ScheduleESR != null)
            {
                sprDeduction35_Sheet1.Cells[0, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[1, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[2, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[3, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[4, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }

            // Import ScheduleOS data
            short rowIndex;

            if (ITR5.ScheduleOS != null)
            {
                txtOtherGrossIncome.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate).ToString();
                txtDividendsIncome.Text = ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross.ToString();
                txtDividendOthThan22e.Text = ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e.ToString();
                txtDividend22e.Text = ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e.ToString();
                txtInterestIncome.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross).ToString();
                txtOSbnksaving.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank).ToString();
                txtOSTermDeposit.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit).ToString();
                txtOSTaxRefund.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund).ToString();
                txtOSPassInc.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome).ToString();
                txtOSotherinterest.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers).ToString();
                txtRentalIncome.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs).ToString();
                txtTot562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x).ToString();
                txtOSaggrtvaluewithoutcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x).ToString();
                txtimmovpropwithoutcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x).ToString();
                txtimmovpropinadeqcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x).ToString();
                txtanyotherpropwithoutcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x).ToString();
                txtanyotherpropinadeqcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x).ToString();
                txtOS562XII.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii).ToString();
                txtOSOthers.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome).ToString();

                rowIndex = 0;

                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc != null)
                {
                    foreach (var other in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                    {
                        if (rowIndex >= sprOSOther_Sheet1.RowCount - 1)
                            sprOSOther_Sheet1.RowCount += 1;

                        sprOSOther_Sheet1.Cells[(int)rowIndex, 0].Value = other.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[(int)rowIndex, 1].Text = other.OthAmount.ToString();
                        rowIndex = (short)(rowIndex + 1);
                    }
                }

                txtOSTotSI.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates).ToString();
                txtWinningFromLotteries.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB).ToString();
                txtOSTot115BBE.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE).ToString();
                txtWinningfromgame115BBJ.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ).ToString();
                txtOS68.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68).ToString();
                txtOS69.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69).ToString();
                txtOS69A.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A).ToString();
                txtOS69B.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B).ToString();
                txtOS69C.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C).ToString();
                txtOS69D.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D).ToString();
                txtIncChrgAtSpecialRate.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross).ToString();

                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls != null)
                {
                    foreach (var source in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                    {
                        rowIndex = (short)sprOSSI_Sheet1.NonEmptyRowCount;
                        if (rowIndex < 0) rowIndex = 0;

                        if (rowIndex >= sprOSSI_Sheet1.RowCount - 1)
                            sprOSSI_Sheet1.RowCount += 1;

                        sprOSSI_Sheet1.Cells[(int)rowIndex, 0].Value = source.SourceDescription;
                        sprOSSI_Sheet1.Cells[(int)rowIndex, 1].Text = source.SourceAmount.ToString();
                    }
                }

                txtOS_SI_PassIncome.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate).ToString();
                rowIndex = 0;

                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls != null)
                {
                    foreach (var source in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                    {
                        rowIndex = (short)sprOSPTI_Sheet1.NonEmptyRowCount;
                        if (rowIndex < 0) rowIndex = 0;

                        if (rowIndex >= sprOSPTI_Sheet1.RowCount - 1)
                            sprOSPTI_Sheet1.RowCount += 1;

                        sprOSPTI_Sheet1.Cells[(int)rowIndex, 0].Value = source.SourceDescription;
                        sprOSPTI_Sheet1.Cells[(int)rowIndex, 1].Text = source.SourceAmount.ToString();
                    }
                }

                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS != null)
                {
                    txtDTAA.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs).ToString();
                }

                rowIndex = 0;

                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS != null &&
                   ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA != null)
                {
                    foreach (var nriDtls in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                    {
                        if (rowIndex >= sprOS2_Sheet1.RowCount - 1)
                            sprOS2_Sheet1.RowCount += 1;

                        sprOS2_Sheet1.Cells[(int)rowIndex, 0].Text = nriDtls.DTAAamt.ToString();
                        sprOS2_Sheet1.Cells[(int)rowIndex, 1].Text = nriDtls.NatureOfIncome;
                        sprOS2_Sheet1.Cells[(int)rowIndex, 2].Text = nriDtls.CountryName;
                        sprOS2_Sheet1.Cells[(int)rowIndex, 3].Text = nriDtls.CountryCodeExcludingIndia;
                        sprOS2_Sheet1.Cells[(int)rowIndex, 4].Text = nriDtls.DTAAarticle.ToString();
                        sprOS2_Sheet1.Cells[(int)rowIndex, 5].Text = nriDtls.RateAsPerTreaty.ToString();
                        sprOS2_Sheet1.Cells[(int)rowIndex, 6].Text = nriDtls.TaxRescertifiedFlag;
                        sprOS2_Sheet1.Cells[(int)rowIndex, 7].Value = nriDtls.ItemNoincl;
                        sprOS2_Sheet1.Cells[(int)rowIndex, 8].Text = nriDtls.RateAsPerITAct.ToString();
                        sprOS2_Sheet1.Cells[(int)rowIndex, 9].Text = nriDtls.ApplicableRate.ToString();
                        rowIndex = (short)(rowIndex + 1);
                    }
                }
                txtExpensesSec57.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses).ToString();
                txtDepreciationSec57.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation).ToString();
                txtTotalSec57.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions).ToString();
                txtOSDed58.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58).ToString();
                txtOSDed59.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59).ToString();
                txtIncomeFrmOthSrc.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse).ToString();
                txtOtherIncomeOthSource.Text = Conversion.Val(ITR5.ScheduleOS.TotOthSrcNoRaceHorse).ToString();
                txtReceiptRaceHorse.Text = Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.Receipts).ToString();
                txtDeductionSec57RaceHorse.Text = Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57).ToString();
                txtOSDed58RaceHor.Text = Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58).ToString();
                txtOSDed59RaceHor.Text = Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59).ToString();
                txtBalanceRaceHorseIncome.Text = Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse).ToString();

                if (ITR5.ScheduleOS.IncFrmLottery != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3.ToString();
                }

                if (ITR5.ScheduleOS.IncFrmOnGames != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[1, 1].Text = ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[1, 2].Text = ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[1, 3].Text = ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[1, 4].Text = ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[1, 5].Text = ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3.ToString();
                }

                if (ITR5.ScheduleOS.DividendIncUs115BBDA != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[2, 1].Text = ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[2, 2].Text = ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[2, 3].Text = ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[2, 4].Text = ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[2, 5].Text = ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3.ToString();
                }

                if (ITR5.ScheduleOS.DividendIncUs115A1ai != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[3, 1].Text = ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[3, 2].Text = ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[3, 3].Text = ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[3, 4].Text = ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[3, 5].Text = ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3.ToString();
                }

                if (ITR5.ScheduleOS.DividendIncUs115A1aA != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[4, 1].Text = ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[4, 2].Text = ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[4, 3].Text = ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[4, 4].Text = ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[4, 5].Text = ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3.ToString();
                }

                if (ITR5.ScheduleOS.DividendIncUs115AC != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[5, 1].Text = ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[5, 2].Text = ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[5, 3].Text = ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[5, 4].Text = ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[5, 5].Text = ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3.ToString();
                }

                if (ITR5.ScheduleOS.DividendIncUs115AD1iDiv != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[6, 1].Text = ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[6, 2].Text = ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[6, 3].Text = ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[6, 4].Text = ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[6, 5].Text = ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3.ToString();
                }

                if (ITR5.ScheduleOS.DividendIncUs115AD1IBd != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[7, 1].Text = ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[7, 2].Text = ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[7, 3].Text = ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[7, 4].Text = ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[7, 5].Text = ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3.ToString();
                }

                if (ITR5.ScheduleOS.DividendDTAA != null)
                {
                    sprOSAccruDtls_Sheet1.Cells[8, 1].Text = ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[8, 2].Text = ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[8, 3].Text = ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[8, 4].Text = ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[8, 5].Text = ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3.ToString();
                }
            }
        }
    }
}
