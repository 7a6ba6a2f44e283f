/*
 * Copies the other-sources income typed into the form's text boxes and grids into a new ScheduleOS
 * object on the ITR5 return model, which is passed by reference. Each amount goes through the same
 * steps. Conversion.Val parses the text, Math.Round turns it into a whole number, and a checked
 * cast makes it a long, so a blank box yields 0 and a value outside the long range throws. Detail
 * lists of varying length are filled from grids row by row, and only when a grid has non-empty
 * rows. The accrual grid is read cell by cell at fixed positions into nine date-range blocks.
 * Totals and balances are copied as the form shows them and are not recomputed here.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24
    {
        /// <summary>
        /// Each call replaces ITR5.ScheduleOS with a new object, so any schedule data already on
        /// the passed model is discarded. Because ITR5 is passed by ref, the caller sees the new
        /// object through the same variable. The method only reads controls and returns nothing. An
        /// OverflowException or InvalidCastException from any field stops it partway, leaving
        /// ScheduleOS partly filled.
        /// </summary>
        private void GenerateScheduleOS(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // ScheduleOS must exist before any nested part is assigned. Each sub-object below is
            // likewise created just before its fields are set, because the assignments reach
            // through it directly.
            ITR5.ScheduleOS = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson();
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
            // Every numeric box uses this pattern. Conversion.Val reads the leading number, skips
            // spaces and stops at the first character it cannot use, so "1,250" gives 1 and an
            // empty box gives 0. Math.Round rounds half to even, so 2.5 becomes 2 and 3.5 becomes
            // 4. The checked cast then throws OverflowException rather than wrapping when the
            // value is outside the long range.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = checked((long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text)));
            // The gross dividend and the two split amounts that follow are each copied from their
            // own box. Nothing here checks that the parts add up to the gross.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = checked((long)Math.Round(Conversion.Val(txtDividendsIncome.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = checked((long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = checked((long)Math.Round(Conversion.Val(txtDividend22e.Text)));
            // Interest works the same way. The gross and each kind of interest (savings bank, term
            // deposit, refund, pass-through and others) come from separate boxes.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = checked((long)Math.Round(Conversion.Val(txtInterestIncome.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = checked((long)Math.Round(Conversion.Val(txtOSbnksaving.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = checked((long)Math.Round(Conversion.Val(txtOSTermDeposit.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = checked((long)Math.Round(Conversion.Val(txtOSTaxRefund.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = checked((long)Math.Round(Conversion.Val(txtOSPassInc.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = checked((long)Math.Round(Conversion.Val(txtOSotherinterest.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = checked((long)Math.Round(Conversion.Val(txtRentalIncome.Text)));
            // Tot562x and the four amounts after it are also read separately, so the total written
            // is whatever the form shows, whatever the parts hold.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = checked((long)Math.Round(Conversion.Val(txtTot562x.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = checked((long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = checked((long)Math.Round(Conversion.Val(txtOSOthers.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = checked((long)Math.Round(Conversion.Val(txtOS562XII.Text)));
            // OthersInc and its detail list are created only when the grid has at least one
            // non-empty row. With an empty grid, this method does not assign the property.
            if ((sprOSOther_Sheet1.NonEmptyRowCount > 0))
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.OthersIncJson();
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson>();
                // Rows are read by index from 0 to NonEmptyRowCount - 1, so the filled rows are
                // expected to start at row 0 with no blank rows between them. With 3 filled rows,
                // rows 0, 1 and 2 are read.
                for (short i = 0; (i <= (sprOSOther_Sheet1.NonEmptyRowCount - 1)); i++)
                {
                    BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson OISch_DtlsScheduleOS = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson();
                    // Column 0 holds the description, converted with Conversions.ToString. Column
                    // 1 holds the amount and goes through the same Val, round and checked-long
                    // steps as the text boxes, so a blank amount cell yields 0.
                    OISch_DtlsScheduleOS.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[i, 0].Value);
                    OISch_DtlsScheduleOS.OthAmount = checked((long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value)));
                    // Row objects are appended in grid order, so the list order matches the row
                    // order on screen.
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OISch_DtlsScheduleOS);
                }
            }
            // The special-rate total and the amounts after it are taken from their own boxes,
            // separate from the itemised grids below.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = checked((long)Math.Round(Conversion.Val(txtOSTotSI.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = checked((long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = checked((long)Math.Round(Conversion.Val(txtOSTot115BBE.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = checked((long)Math.Round(Conversion.Val(txtWinningfromgame115BBJ.Text)));
            // CashCreditsUs68 through AmtBrwdRepaidOnHundiUs69D are plain copies from their boxes,
            // each rounded to a whole number.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = checked((long)Math.Round(Conversion.Val(txtOS68.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = checked((long)Math.Round(Conversion.Val(txtOS69.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = checked((long)Math.Round(Conversion.Val(txtOS69A.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = checked((long)Math.Round(Conversion.Val(txtOS69B.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = checked((long)Math.Round(Conversion.Val(txtOS69C.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = checked((long)Math.Round(Conversion.Val(txtOS69D.Text)));
            // OthersGross is filled from txtIncChrgAtSpecialRate, and its itemised rows come from
            // the sprOSSI grid in the next block.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = checked((long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text)));
            // This block follows the same rule as the OthersInc block: the list exists only when
            // sprOSSI has non-empty rows. Each row gives a description from column 0 and an amount
            // from column 1.
            if ((sprOSSI_Sheet1.NonEmptyRowCount > 0))
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new System.Collections.Generic.List<BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                for (short i = 0; (i <= (sprOSSI_Sheet1.NonEmptyRowCount - 1)); i++)
                {
                    BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson OISch_DtlsScheduleOS = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    OISch_DtlsScheduleOS.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
                    OISch_DtlsScheduleOS.SourceAmount = checked((long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value)));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OISch_DtlsScheduleOS);
                }
            }
                
            // The pass-through special-rate amount comes from a box. Its itemised rows come from
            // sprOSPTI, built under the same non-empty-row rule with the same two-column layout.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = checked((long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text)));
            if ((sprOSPTI_Sheet1.NonEmptyRowCount > 0))
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new System.Collections.Generic.List<BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
                for (short i = 0; (i <= (sprOSPTI_Sheet1.NonEmptyRowCount - 1)); i++)
                {
                    BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson OISch_DtlsScheduleOS = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
                    OISch_DtlsScheduleOS.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[i, 0].Value);
                    OISch_DtlsScheduleOS.SourceAmount = checked((long)Math.Round(Conversion.Val(sprOSPTI_Sheet1.Cells[i, 1].Value)));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(OISch_DtlsScheduleOS);
                }
            }
            // IncChargblSplRateOS is created only when the treaty grid sprOS2 has rows. So
            // TotalAmtTaxUsDTAASchOs from txtDTAA is written only in that case, even if the box
            // holds a value.
            if ((sprOS2_Sheet1.NonEmptyRowCount > 0))
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = checked((long)Math.Round(Conversion.Val(txtDTAA.Text)));
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                // This test repeats the enclosing one, so inside the outer block it is always true
                // and the detail list is always created.
                if ((sprOS2_Sheet1.NonEmptyRowCount > 0))
                {
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new System.Collections.Generic.List<BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                    // Each row maps columns 0 to 9 into one detail object. As with the other
                    // grids, rows are taken by index starting at row 0.
                    for (short i = 0; (i <= (sprOS2_Sheet1.NonEmptyRowCount - 1)); i++)
                    {
                        BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson OISch_DtlsScheduleOS = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                        // Column 0 is the amount, rounded to a whole number like the other
                        // amounts.
                        OISch_DtlsScheduleOS.DTAAamt = checked((long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value)));
                        // The nature of income is trimmed of surrounding spaces. The country name
                        // and code in columns 2 and 3 are copied as the cell text without
                        // trimming.
                        OISch_DtlsScheduleOS.NatureOfIncome = sprOS2_Sheet1.Cells[i, 1].Text.Trim();
                        OISch_DtlsScheduleOS.CountryName = sprOS2_Sheet1.Cells[i, 2].Text;
                        OISch_DtlsScheduleOS.CountryCodeExcludingIndia = (sprOS2_Sheet1.Cells[i, 3].Text);
                        // The article number uses Conversions.ToLong on the cell text rather than
                        // Val. An empty cell, or text that is not a number, raises
                        // InvalidCastException instead of becoming 0.
                        OISch_DtlsScheduleOS.DTAAarticle = Conversions.ToLong(sprOS2_Sheet1.Cells[i, 4].Text);
                        // The treaty rate keeps two decimals and is not cast to long. Rounding is
                        // half to even, so 7.125 becomes 7.12.
                        OISch_DtlsScheduleOS.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 5].Value), 2);
                        // Empty text in column 6 gives an empty flag. Otherwise only the first
                        // character is kept, so a cell showing "Yes" gives "Y".
                        if ((sprOS2_Sheet1.Cells[i, 6].Text != ""))
                        {
                            OISch_DtlsScheduleOS.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[i, 6].Text, 1);
                        }
                        else
                        {
                            OISch_DtlsScheduleOS.TaxRescertifiedFlag = "";
                        }
                        // The emptiness check uses the cell's Text, but a non-empty cell is stored
                        // from its Value through Conversions.ToString, so the string comes from
                        // the underlying value.
                        if ((sprOS2_Sheet1.Cells[i, 7].Text != ""))
                        {
                            OISch_DtlsScheduleOS.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[i, 7].Value);
                        }
                        else
                        {
                            OISch_DtlsScheduleOS.ItemNoincl = "";
                        }
                        // Both rates are rounded to two decimals, then to a whole number before
                        // the checked cast, so any fraction is dropped. Under half-to-even
                        // rounding, 10.5 becomes 10 and 11.5 becomes 12.
                        OISch_DtlsScheduleOS.RateAsPerITAct = checked((long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 8].Value), 2)));
                        OISch_DtlsScheduleOS.ApplicableRate = checked((long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 9].Value), 2)));
                        ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(OISch_DtlsScheduleOS);
                    }
                }
            }
            // The Deductions object is always created, whether or not any of its boxes hold a
            // value.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJSon();
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = checked((long)Math.Round(Conversion.Val(txtExpensesSec57.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = checked((long)Math.Round(Conversion.Val(txtDepreciationSec57.Text)));
            // TotDeductions comes from its own box and is not computed from the expenses and
            // depreciation just read.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = checked((long)Math.Round(Conversion.Val(txtTotalSec57.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58.Text)));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59.Text)));
            // BalanceNoRaceHorse and TotOthSrcNoRaceHorse come from different boxes and are
            // written as shown, not derived from the amounts above.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text)));
            ITR5.ScheduleOS.TotOthSrcNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text)));
            // Race-horse income is a separate block. Its receipts, deductions, non-deductible
            // amount, taxable profit and balance are each read from their own box.
            ITR5.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFromOwnHorseJson();
            ITR5.ScheduleOS.IncFromOwnHorse.Receipts = checked((long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text)));
            ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57 = checked((long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text)));
            ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text)));
            ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text)));
            ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = checked((long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            // IncChargeableFrmOthSrc is likewise taken from txtOtherSourceIncome rather than
            // summed from the two balances.
            ITR5.ScheduleOS.IncChargeableFrmOthSrc = checked((long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text)));
            // The accrual grid sprOSAccruDtls is read at fixed positions. Rows 0 to 8 each feed
            // one block, and columns 1 to 5 of a row fill the five date-range fields in order.
            // Column 0 is not read, and the reads assume the grid has at least 9 rows and 6
            // columns.
            ITR5.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFrmLotteryJson();
            // Each block gets its own DateRangeTypeOSJson instance, so the nine blocks never share
            // a date-range object and setting one cannot change another.
            ITR5.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)));
            // Row 1 fills the online-games block, using the same column-to-field order as row 0.
            ITR5.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFrmOnGamesJson();
            ITR5.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value)));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value)));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value)));
            // Rows 2 to 7 fill the six dividend blocks in the order written, from
            // DividendIncUs115BBDA to DividendIncUs115AD1IBd. Reordering rows in the grid means
            // changing the row index used in each of these blocks.
            ITR5.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115BBDAJson();
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115A1aiJson();
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115A1aAJson();
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value)));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value)));
            ITR5.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115ACJSon();
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value)));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value)));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value)));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value)));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1iDivJSon();
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1IBdSon();
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value)));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value)));
            // Row 8 is the last row read and fills DividendDTAA. Any grid rows after it are
            // ignored by this method.
            ITR5.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendDTAAJSon();
            ITR5.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value)));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value)));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value)));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value)));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value)));

        }
    }
}
