/*
 * Copies the other-sources figures shown on the form into a new ScheduleOS object on the ITR5
 * return model, built from the imported JSON types. Single amounts come from text boxes.
 * Variable-length detail lists come from spreadsheet grids. A fixed accrual grid supplies
 * per-period splits for ten income heads. Nearly every amount goes through Conversion.Val and
 * Math.Round and is cast to long, so non-numeric text becomes 0 and fractions become whole units;
 * no totals are computed or checked here, so the form must have filled its total boxes before this
 * runs.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Assigns a brand-new ScheduleOS on every call, so whatever schedule the model held before
        /// is discarded and rebuilt from the current controls; anything else that sets parts of
        /// ScheduleOS has to run after this method, not before.
        /// </summary>
        private void GenerateScheduleOS(ref ITR5Json ITR5)
        {

            ITR5.ScheduleOS = new ITR5Json.ScheduleOSJson();
            // GROSS_INCL
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse = new ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
            // GROSS_INCL
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
            // Conversion.Val reads only the leading numeric part of the text, so "1500abc" gives
            // 1500, "" gives 0 and "1,500" gives 1 because the comma stops the parse; Math.Round
            // then rounds half to even before the cast, so 1234.5 becomes 1234 and 1235.5 becomes
            // 1236. The same pattern is used for most amounts below.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(txtDividendsIncome.Text));
            // The dividend parts are stored exactly as entered in their own boxes; nothing here
            // checks that they add up to DividendGross.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(txtDividend22e.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = (long)Math.Round(Conversion.Val(txtDividend22f.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(txtInterestIncome.Text));
            // The interest parts are likewise taken from separate boxes and are not compared with
            // InterestGross.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(txtOSbnksaving.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(txtOSTermDeposit.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(txtOSTaxRefund.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(txtOSPassInc.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(txtOSotherinterest.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(txtRentalIncome.Text));

            // Tot562x is read from its own box, not summed from the four 562x components that
            // follow it.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(txtTot562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(txtOSOthers.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (long)Math.Round(Conversion.Val(txtOS562XII.Text));
            // The OthersInc container and its list are created only when this grid has at least
            // one non-empty row; with an empty grid they are not assigned here.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new ITR5Json.OthersIncJson();
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<ITR5Json.OthersIncJson.OthersIncDtlsJson>();
                // Rows are read by position from 0 up to NonEmptyRowCount - 1 with a short index,
                // so a count of 3 reads rows 0, 1 and 2; column 0 holds the description and column
                // 1 the amount.
                var loopTo = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo; i++)
                {
                    var OthersIncDtls = new ITR5Json.OthersIncJson.OthersIncDtlsJson();
                    OthersIncDtls.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[i, 0].Value);
                    // The amount cell goes through Val like the text boxes, so a cell value of
                    // "2,000" would be stored as 2.
                    OthersIncDtls.OthAmount = (long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OthersIncDtls);
                }
            }

            // IncChargeableSpecialRates comes from txtOSTotSI and is not summed from the lottery,
            // 115BBE, 115BBJ and section 68 to 69D amounts set on the following lines.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round(Conversion.Val(txtOSTotSI.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round(Conversion.Val(txtOSTot115BBE.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (long)Math.Round(Conversion.Val(txtWinningfromgame115BBJ.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round(Conversion.Val(txtOS68.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round(Conversion.Val(txtOS69.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round(Conversion.Val(txtOS69A.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round(Conversion.Val(txtOS69B.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round(Conversion.Val(txtOS69C.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round(Conversion.Val(txtOS69D.Text));
            // OthersGross comes from txtIncChrgAtSpecialRate while its breakdown below comes from
            // sprOSSI; the total and the rows are not reconciled here.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));
            // As with the other-income grid, the detail list is only created when sprOSSI has
            // rows, and each row contributes a description from column 0 and an amount from column
            // 1.
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                var loopTo1 = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo1; i++)
                {
                    var OthersGrossDtls = new ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    OthersGrossDtls.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
                    OthersGrossDtls.SourceAmount = (long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OthersGrossDtls);
                }
            }

            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));
            // The pass-through detail list follows the same two-column layout and the same
            // empty-grid rule, reading from sprOSPTI instead.
            if (sprOSPTI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
                var loopTo2 = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo2; i++)
                {
                    var PTIOthersGrossDtls = new ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
                    PTIOthersGrossDtls.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[i, 0].Value);
                    PTIOthersGrossDtls.SourceAmount = (long)Math.Round(Conversion.Val(sprOSPTI_Sheet1.Cells[i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(PTIOthersGrossDtls);
                }
            }

            // The whole special-rate block, including the txtDTAA total, is written only when the
            // DTAA grid has rows; with an empty grid the value in txtDTAA is not exported at all.
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)Math.Round(Conversion.Val(txtDTAA.Text));
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                if (sprOS2_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                    var loopTo3 = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
                    for (short i = 0; i <= loopTo3; i++)
                    {
                        // Each grid row becomes one treaty detail; columns 0 to 9 map in order to
                        // amount, nature of income, country name, country code, article, treaty
                        // rate, certificate flag, item number, Act rate and applicable rate.
                        ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson NRIDTAADtlsSchOS = new ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                        NRIDTAADtlsSchOS.DTAAamt = (long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value));
                        // Only the nature of income is trimmed; country name and country code are
                        // taken as the raw cell text, including any surrounding spaces.
                        NRIDTAADtlsSchOS.NatureOfIncome = sprOS2_Sheet1.Cells[i, 1].Text.Trim();
                        NRIDTAADtlsSchOS.CountryName = sprOS2_Sheet1.Cells[i, 2].Text;
                        NRIDTAADtlsSchOS.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[i, 3].Text;
                        // Conversions.ToLong on the cell text throws InvalidCastException when the
                        // text is empty or not a number, so every DTAA row needs an article number
                        // for this method to finish.
                        NRIDTAADtlsSchOS.DTAAarticle = Conversions.ToLong(sprOS2_Sheet1.Cells[i, 4].Text);
                        // The treaty rate keeps two decimals instead of being cast to long;
                        // Math.Round rounds half to even, so 7.125 becomes 7.12.
                        NRIDTAADtlsSchOS.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 5].Value), 2);
                        // A non-empty certificate cell contributes only its first character, so
                        // "Yes" is stored as "Y"; an empty cell stores an empty string rather than
                        // leaving the field unset.
                        if (Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "", false) != 0)
                            NRIDTAADtlsSchOS.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[i, 6].Text, 1);
                        else
                            NRIDTAADtlsSchOS.TaxRescertifiedFlag = "";
                        // The item number is taken from the cell's Value, but only when its
                        // displayed Text is non-empty; otherwise an empty string is stored.
                        if (Operators.CompareString(sprOS2_Sheet1.Cells[i, 7].Text, "", false) != 0)
                            NRIDTAADtlsSchOS.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[i, 7].Value);
                        else
                            NRIDTAADtlsSchOS.ItemNoincl = "";
                        // The Act rate is rounded twice, first to two decimals and then to a whole
                        // number before the cast, so 10.456 becomes 10.46 and then 10, and 12.5
                        // becomes 12 under half-to-even rounding.
                        NRIDTAADtlsSchOS.RateAsPerITAct = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 8].Value), 2));
                        // ApplicableRate goes through the same double rounding, so its fractional
                        // part is lost as well; 15.5 becomes 16.
                        NRIDTAADtlsSchOS.ApplicableRate = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 9].Value), 2));

                        // A row is added only after all ten fields are set, so a row whose
                        // conversion throws is never added and the exception leaves ScheduleOS
                        // partly built.
                        ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(NRIDTAADtlsSchOS);
                    }
                }
            }
            // DEDUCTION
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJSon();
            // DEDUCTION
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(txtExpensesSec57.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(txtDepreciationSec57.Text));
            // TotDeductions is read from txtTotalSec57 rather than summed from Expenses and
            // Depreciation, so it matches them only while the form keeps that box current.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(txtTotalSec57.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59.Text));
            // BalanceNoRaceHorse here and TotOthSrcNoRaceHorse on the next line come from two
            // separate boxes and are not compared with each other.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));
            ITR5.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));
            // The own race horse section is always created, even when all of its boxes are blank,
            // in which case every field is 0.
            ITR5.ScheduleOS.IncFromOwnHorse = new ITR5Json.ScheduleOSJson.IncFromOwnHorseJson();
            ITR5.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            // IncChargeableFrmOthSrc is the schedule's overall figure from txtOtherSourceIncome;
            // it is not derived from the race horse and non race horse balances set above.
            ITR5.ScheduleOS.IncChargeableFrmOthSrc = (long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text));
            // From here each income head gets a DateRangeTypeOSJson filled from one fixed row of
            // sprOSAccruDtls: row 0 lottery, row 1 online games, and rows 2 to 9 the dividend
            // heads in the order written below. Columns 1 to 5 fill Upto15Of6, Up16Of6To15Of9,
            // Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3, and column 0 is never read.
            ITR5.ScheduleOS.IncFrmLottery = new ITR5Json.ScheduleOSJson.IncFrmLotteryJson();
            ITR5.ScheduleOS.IncFrmLottery.DateRange = new ITR5Json.DateRangeTypeOSJson();
            // Unlike the detail lists above, the accrual grid is read without checking its row
            // count, so this relies on the sheet having at least ten rows and six columns.
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
            // Row 1 of the accrual grid feeds the online games head, using the same
            // column-to-bucket mapping as row 0.
            ITR5.ScheduleOS.IncFrmOnGames = new ITR5Json.ScheduleOSJson.IncFrmOnGamesJson();
            ITR5.ScheduleOS.IncFrmOnGames.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
            // Rows 2 to 9 each fill one dividend head in turn; because the mapping is purely by
            // index, inserting or moving a grid row shifts every later head onto the wrong data.
            ITR5.ScheduleOS.DividendIncUs115BBDA = new ITR5Json.ScheduleOSJson.DividendIncUs115BBDAJson();
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii = new ITR5Json.ScheduleOSJson.DividendIncUs115BBDAaiiiJson();
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai = new ITR5Json.ScheduleOSJson.DividendIncUs115A1aiJson();
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA = new ITR5Json.ScheduleOSJson.DividendIncUs115A1aAJson();
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));
            ITR5.ScheduleOS.DividendIncUs115AC = new ITR5Json.ScheduleOSJson.DividendIncUs115ACJSon();
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));

            // Row 7 goes to DividendIncUs115AD1iDiv and row 8 to DividendIncUs115AD1IBd, each with
            // its own new DateRange object like the heads above.
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv = new ITR5Json.ScheduleOSJson.DividendIncUs115AD1iDivJSon();

            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));

            ITR5.ScheduleOS.DividendIncUs115AD1IBd = new ITR5Json.ScheduleOSJson.DividendIncUs115AD1IBdSon();
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));
            // DividendDTAA reads row 9, the highest accrual row this method uses; any grid rows
            // after it are ignored.
            ITR5.ScheduleOS.DividendDTAA = new ITR5Json.ScheduleOSJson.DividendDTAAJSon();
            ITR5.ScheduleOS.DividendDTAA.DateRange = new ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value));
        }
    }
}
