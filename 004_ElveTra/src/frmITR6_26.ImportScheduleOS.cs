/*
 * Copies the Schedule OS branch of a parsed ITR6JSon object into this form's text boxes and
 * spreadsheet grids, one field at a time. ImportScheduleOS reads ScheduleOS and its
 * IncOthThanOwnRaceHorse child and writes each amount as text into a matching box. It also fills
 * five grids: other income details, special-rate sources, pass-through sources, DTAA rows and a
 * table of amounts by period. Grid rows are placed with the Int16 counter j, shared across three
 * grids and reset between them, and with the counter i for the DTAA grid. Nothing is computed or
 * validated here; totals shown on the form are those already stored in the object.
 */
using Microsoft.VisualBasic;
using System;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.IncOthThanOwnRaceHorseJSon;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon.IncOthThanOwnRaceHorseJSon.OthersIncJson;

namespace ElveTra
{
    public partial class frmITR6_26
    {

        /// <summary>
        /// Takes the return by ref but only reads from it; the form's controls are the only output.
        /// Each branch is read straight from the object, so the JSON must be fully deserialized
        /// before this runs. When ScheduleOS is null the method writes nothing, and whatever the
        /// controls already held stays on screen.
        /// </summary>
        private void ImportScheduleOS(ref ITR6JSon ITR6)
        {
            // Import OS

            if (!(ITR6.ScheduleOS == null))
            {
                // Each amount passes through Convert.ToString, so numbers appear without grouping
                // or formatting, e.g. 150000 shows as 150000. These lines need
                // IncOthThanOwnRaceHorse to be present whenever ScheduleOS is, because it is read
                // without a check.
                txtOtherGrossIncome.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
                txtDividendsIncome.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
                txtDividendOthThan22e.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
                txtDividend22e.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
                txtDividend22f.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
                txtInterestIncome.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
                txtOSbnksaving.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
                txtOSTermDeposit.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
                txtOSTaxRefund.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
                txtOSPassInc.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
                txtOSotherinterest.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
                txtRentalIncome.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
                // The 562x group is copied field by field as stored; the total in txtTot562x is
                // not recomputed from the four property amounts below it.
                txtTot562x.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
                txtOSaggrtvaluewithoutcons562x.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
                txtimmovpropwithoutcons562x.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
                txtimmovpropinadeqcons562x.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
                txtanyotherpropwithoutcons562x.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
                txtanyotherpropinadeqcons562x.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
                txtOS562xii.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
                txtOSOthers.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
                // j is the next row to fill in the other-income grid. It starts at 0, so entries
                // are written from the top and overwrite any rows already there rather than
                // appending below them.
                Int16 j = 0;
                // The details loop runs only when OthersInc exists; when it is null, the grid
                // keeps its earlier rows.
                if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc == null))
                {
                    foreach (var tmpIter in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                    {
                        OthersIncDtlOSJson tmpotherInc = tmpIter;
                        // A row is added only when j reaches the last row, so at least one blank
                        // row always stays below the data. With RowCount 3, rows 0 and 1 are
                        // written directly; at j = 2 the sheet grows to 4 before row 2 is filled.
                        if (j >= sprOSOther_Sheet1.RowCount - 1) sprOSOther_Sheet1.RowCount += 1;
                        // Column 0 takes the nature of income as a raw Value, while column 1 takes
                        // the amount converted to Text.
                        sprOSOther_Sheet1.Cells[j, 0].Value = tmpotherInc.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[j, 1].Text = Convert.ToString(tmpotherInc.OthAmount);
                        j += 1;
                    }
                }
                // The special-rate totals and the section 68 to 69D amounts are copied one to one;
                // none is derived from the grids above or below.
                txtOSTotSI.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
                txtWinningFromLotteries.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
                txtWinningfromgame115BBJ.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
                txtOSTot115BBE.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
                txtOS68.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
                txtOS69.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
                txtOS69A.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
                txtOS69B.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
                txtOS69C.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
                txtOS69D.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
                txtIncChrgAtSpecialRate.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
                // Special-rate source rows are optional. When the list is null, the grid is left
                // as it was.
                if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls == null))
                {
                    foreach (var tmpIter in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                    {
                        OthersGrossDtlsJSon tmpOtherGross = tmpIter;
                        // The target row is recomputed each time from the sheet's count of
                        // non-empty rows instead of incrementing j. Because of this, each written
                        // row pushes the next entry down, and entries land after any rows already
                        // filled before the import. For example, with two rows already filled, the
                        // first source goes to row 2.
                        j = (short)sprOSSI_Sheet1.NonEmptyRowCount;
                        // Clamps a negative count to row 0 so the first cell index is valid.
                        if (j < 0)
                        {
                            j = 0;
                        }
                        // Same growth rule as the other grids: the sheet gains one row when j sits
                        // on its last row.
                        if (j >= sprOSSI_Sheet1.RowCount - 1) sprOSSI_Sheet1.RowCount += 1;
                        sprOSSI_Sheet1.Cells[j, 0].Value = tmpOtherGross.SourceDescription;
                        sprOSSI_Sheet1.Cells[j, 1].Text = Convert.ToString(tmpOtherGross.SourceAmount);
                    }
                }
                txtOS_SI_PassIncome.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
                // j is reset because the loop above left it at the special-rate grid's count. The
                // pass-through grid is filled from row 0, overwriting rather than appending.
                j = 0;
                if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls == null))
                {
                    foreach (var tmpIter in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                    {
                        PTIOthersGrossDtlsJson tmpPTIOthers = tmpIter;
                        if (j >= sprOSPTI_Sheet1.RowCount - 1) sprOSPTI_Sheet1.RowCount += 1;
                        sprOSPTI_Sheet1.Cells[j, 0].Value = tmpPTIOthers.SourceDescription;
                        // SourceAmount is assigned to Text directly without Convert.ToString,
                        // unlike the amounts in the other grids.
                        sprOSPTI_Sheet1.Cells[j, 1].Text = tmpPTIOthers.SourceAmount;
                        j += 1;
                    }
                }

                if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS == null))
                {
                    // Conversion.Val reads the leading numeric part of the value and returns a
                    // Double. So "2500.5" shows as 2500.5, and text with no leading number shows
                    // as 0.
                    txtDTAA.Text = Convert.ToString(Conversion.Val(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs));
                }

                // i counts DTAA rows. It is reset before the loop and holds the number of rows
                // written once the loop ends.
                i = 0;
                // Both IncChargblSplRateOS and its NRIOsDTAA child are checked, so the loop runs
                // only when the whole DTAA branch exists.
                if (!(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS == null) && !(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA == null))
                {
                    foreach (var tmpIter in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                    {
                        NRIDTAADtlsSchOSJSon tmpNRI = tmpIter;
                        // Ten columns per DTAA entry, in this order: amount, nature of income,
                        // country name, country code, article, treaty rate, residency certificate
                        // flag, IT Act section, IT Act rate, applicable rate. The same
                        // one-spare-row growth rule applies.
                        if (i >= sprOS2_Sheet1.RowCount - 1) sprOS2_Sheet1.RowCount += 1;
                        sprOS2_Sheet1.Cells[i, 0].Text = Convert.ToString(tmpNRI.DTAAamt);
                        sprOS2_Sheet1.Cells[i, 1].Text = tmpNRI.NatureOfIncome;
                        sprOS2_Sheet1.Cells[i, 2].Text = tmpNRI.CountryName;
                        sprOS2_Sheet1.Cells[i, 3].Text = tmpNRI.CountryCodeExcludingIndia;
                        sprOS2_Sheet1.Cells[i, 4].Text = tmpNRI.DTAAarticle;
                        sprOS2_Sheet1.Cells[i, 5].Text = Convert.ToString(tmpNRI.RateAsPerTreaty);
                        sprOS2_Sheet1.Cells[i, 6].Text = tmpNRI.TaxRescertifiedFlag;
                        // The comparison is case-sensitive because ignoreCase is false. Only the
                        // exact code "5A1bB" is shown as "5A1bA"; every other code, including
                        // "5a1bb", is copied unchanged.
                        if (string.Compare(tmpNRI.SecITAct, "5A1bB", false) == 0)
                            sprOS2_Sheet1.Cells[i, 7].Value = "5A1bA";
                        else
                            sprOS2_Sheet1.Cells[i, 7].Value = tmpNRI.SecITAct;
                        sprOS2_Sheet1.Cells[i, 8].Text = Convert.ToString(tmpNRI.RateAsPerITAct);
                        sprOS2_Sheet1.Cells[i, 9].Text = Convert.ToString(tmpNRI.ApplicableRate);
                        i += 1;
                    }
                }

                // Deductions is read without a null check, so it must exist whenever
                // IncOthThanOwnRaceHorse does. Expenses, Depreciation and TotDeductions are shown
                // as given and are not summed here.
                txtExpensesSec57.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
                txtDepreciationSec57.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
                txtTotalSec57.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
                txtOSDed58.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
                txtOSDed59.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
                // BalanceNoRaceHorse comes from the nested income object, while the next line's
                // TotOthSrcNoRaceHorse is read from ScheduleOS itself.
                txtIncomeFrmOthSrc.Text = Convert.ToString(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
                txtOtherIncomeOthSource.Text = Convert.ToString(ITR6.ScheduleOS.TotOthSrcNoRaceHorse);

                // Own race horse income is optional. When it is absent, the five race horse boxes
                // keep their earlier contents.
                if (!(ITR6.ScheduleOS.IncFromOwnHorse == null))
                {
                    txtReceiptRaceHorse.Text = Convert.ToString(ITR6.ScheduleOS.IncFromOwnHorse.Receipts);
                    txtDeductionSec57RaceHorse.Text = Convert.ToString(ITR6.ScheduleOS.IncFromOwnHorse.DeductSec57);
                    txtOSDed58RaceHor.Text = Convert.ToString(ITR6.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                    txtOSDed59RaceHor.Text = Convert.ToString(ITR6.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                    txtBalanceRaceHorseIncome.Text = Convert.ToString(ITR6.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
                }

                // DividendIncUs115BBDA period amounts go into row 0 as Text. When IncFrmLottery is
                // also present, the next block writes row 0 again, so its values are the ones left
                // in that row.
                if (!(ITR6.ScheduleOS.DividendIncUs115BBDA == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
                }
                // The period grid has one row per income type and columns 1 to 5 for the five
                // periods, from Upto15Of6 through Up16Of3To31Of3; column 0 is never written here.
                // The rows are: 0 lottery, 1 online games, 2 DividendIncUs115BBDA, 3 115A1ai, 4
                // 115A1aA, 5 115AC, 6 115AD1iDiv, 7 115AD1IBd, 8 DividendDTAA, 9 115BBDAaiii.
                if (!(ITR6.ScheduleOS.IncFrmLottery == null))
                {
                    // These blocks store the raw period object as the cell Value, while the
                    // 115BBDA blocks convert it with Convert.ToString into Text.
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Value = ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3;
                }

                // Online games income fills row 1, with the same five period columns.
                if (!(ITR6.ScheduleOS.IncFrmOnGames == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[1, 1].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[1, 2].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[1, 3].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[1, 4].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[1, 5].Value = ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3;
                }
                // DividendIncUs115BBDA is written again, this time to row 2 and as Text, using the
                // same five period values as the row 0 block above.
                if (!(ITR6.ScheduleOS.DividendIncUs115BBDA == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Convert.ToString(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
                }
                // Each remaining dividend type fills its own fixed row. A null branch leaves that
                // row's cells as they were, and each present branch needs its DateRange to be set.
                if (!(ITR6.ScheduleOS.DividendIncUs115A1ai == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[3, 1].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[3, 2].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[3, 3].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[3, 4].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[3, 5].Value = ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
                }
                if (!(ITR6.ScheduleOS.DividendIncUs115A1aA == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[4, 1].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[4, 2].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[4, 3].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[4, 4].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[4, 5].Value = ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
                }
                if (!(ITR6.ScheduleOS.DividendIncUs115AC == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[5, 1].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[5, 2].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[5, 3].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[5, 4].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[5, 5].Value = ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
                }
                if (!(ITR6.ScheduleOS.DividendIncUs115AD1iDiv == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[6, 1].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[6, 2].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[6, 3].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[6, 4].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[6, 5].Value = ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
                }
                if (!(ITR6.ScheduleOS.DividendIncUs115AD1IBd == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[7, 1].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[7, 2].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[7, 3].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[7, 4].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[7, 5].Value = ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3;
                }
                // DividendDTAA period amounts fill row 8 as raw Values.
                if (!(ITR6.ScheduleOS.DividendDTAA == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[8, 1].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[8, 2].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[8, 3].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[8, 4].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[8, 5].Value = ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3;
                }

                // Row 9 is the last row written. The grid is not resized here, so it must already
                // have at least ten rows when this runs.
                if (!(ITR6.ScheduleOS.DividendIncUs115BBDAaiii == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[9, 1].Value = ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[9, 2].Value = ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[9, 3].Value = ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[9, 4].Value = ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[9, 5].Value = ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3;
                }
            }
        }

    }

}
