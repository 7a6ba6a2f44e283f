/*
 * Fills the Schedule OS section of an ITR7 JSON object from the values entered on this form's text
 * boxes and spreadsheet grids. The method builds a fresh ScheduleOSJson and then works down the
 * form. It reads scalar amounts from text boxes and repeating detail lists from four grids. Next
 * it fills the deduction and race-horse blocks, and it ends with a fixed nine-row grid of amounts
 * split over five periods. Every amount goes through Conversion.Val, Math.Round and a cast to
 * long, so blank or non-numeric text becomes 0 and any fraction is rounded to a whole number.
 * Totals are copied from the form as they are displayed and are not calculated here, so whether
 * totals agree with their parts depends on what the form holds when this method is called.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using ITR7Json = BriteRex.API21.ITR7U_25MainJson.ITR7Json;
using ScheduleOSJson = BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleOSJson;

 

namespace ElveTra;


    

    public partial class frmITR7U_25

    {

        /// <summary>
        /// Takes the return object by reference and overwrites its ScheduleOS member; nothing is
        /// returned and no control's contents are written, so calling it again rebuilds the
        /// schedule from whatever the form currently shows.
        /// </summary>
        private void GenerateScheduleOS(ref ITR7Json ITR7)
        {
            // Schedule OS -- Income from Other sources 
            ITR7.ScheduleOS = new ScheduleOSJson();

            // Created before any of its amounts, because every assignment in the next part
            // dereferences this instance.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse = new ScheduleOSJson.IncOthThanOwnRaceHorseJson();

            // Conversion pattern used throughout: Val reads the leading number of the text and
            // gives 0 for empty or non-numeric text, then Math.Round rounds half to even before
            // the cast to long, so "1250.5" becomes 1250, "1251.5" becomes 1252, and "1,500"
            // becomes 1 because Val stops at the comma.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(txtDividendsIncome.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(txtDividend22e.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = (long)Math.Round(Conversion.Val(txtDividend22f.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(txtInterestIncome.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(txtOSbnksaving.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(txtOSTermDeposit.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(txtOSTaxRefund.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(txtOSPassInc.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(txtOSotherinterest.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(txtRentalIncome.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(txtTot562x.Text));
            // Tot562x and the four amounts that follow are read from separate boxes, and Tot562x
            // is not checked against their sum.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10 = (long)Math.Round(Conversion.Val(txtOSIncDisallwnExmpUs10.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(txtOSOthers.Text));

            // The OthersInc wrapper and its list are only created when the grid has rows; with an
            // empty grid they are not assigned here and keep whatever default the newly built
            // IncOthThanOwnRaceHorse object gives them.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {

                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
                // Reads rows by index from row 0 up to NonEmptyRowCount - 1; the counter i is not
                // declared in this method, so it belongs to the form and still holds the row count
                // after the loop ends.
                for (i = 0; i <= sprOSOther_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson OthersIncDtlsInstance = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
                    // Column 0 holds the description, kept as entered via Conversions.ToString,
                    // and column 1 the amount, which goes through the same Val and rounding steps
                    // as the text boxes.
                    OthersIncDtlsInstance.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[i, 0].Value);
                    OthersIncDtlsInstance.OthAmount = (long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
                    ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OthersIncDtlsInstance);
                }
            }

            // These three totals come straight from text boxes and are not summed here from any
            // grid, so they carry whatever the form displays.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round(Conversion.Val(txtOSTotSI.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round(Conversion.Val(txtOSTot115BBE.Text));

            // Each amount has its own text box and uses the same conversion; a blank box yields 0
            // rather than leaving the field unset.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round(Conversion.Val(txtOS68.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round(Conversion.Val(txtOS69.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round(Conversion.Val(txtOS69A.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round(Conversion.Val(txtOS69B.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round(Conversion.Val(txtOS69C.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round(Conversion.Val(txtOS69D.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));

            // Same pattern as the other-income grid: OthersGrossDtls is created only when this
            // grid has rows, and each row contributes a description from column 0 and an amount
            // from column 1.
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {

                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                // Reuses the form-level counter i; the loop header resets it to 0, so the count
                // left by the earlier loop does not affect this one.
                for (i = 0; i <= sprOSSI_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson OthersGrossDtlsInstance = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    OthersGrossDtlsInstance.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
                    OthersGrossDtlsInstance.SourceAmount = (long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
                    ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OthersGrossDtlsInstance);
                }
            }

            // The pass-through amount is set whether or not its detail grid below has any rows.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));
            if (sprOSPTI_Sheet1.NonEmptyRowCount > 0)
            {

                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
                // This loop uses a local counter k, so it leaves the form-level i and j untouched.
                for (var k = 0; k <= sprOSPTI_Sheet1.NonEmptyRowCount - 1; k++)
                {
                    ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson PTIOthersGrossDtlsInstance = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
                    PTIOthersGrossDtlsInstance.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[k, 0].Value);
                    PTIOthersGrossDtlsInstance.SourceAmount = (long)Math.Round(Conversion.Val(sprOSPTI_Sheet1.Cells[k, 1].Value));
                    ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(PTIOthersGrossDtlsInstance);
                }
            }

            // The whole DTAA block, including TotalOSGrossChargblSplRate from txtDTAA, is built
            // only when this grid has rows; with an empty grid a number typed in txtDTAA is not
            // written at all.
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {

                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate = (long)Math.Round(Conversion.Val(txtDTAA.Text));

                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();

                // Like i, j is not a local variable, so after this loop the form keeps it at the
                // grid's non-empty row count.
                for (j = 0; j <= sprOS2_Sheet1.NonEmptyRowCount - 1; j++)
                {
                    ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson NRIDTAADtlsSchOSInstance = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();

                    // Grid columns map as 0 DTAAamt, 1 NatureOfIncome, 2 countryname, 3
                    // CountryCode, 4 DTAAarticle, 5 RateAsPerTreaty, 6 TaxRescertifiedFlag, 7
                    // ItemNoincl, 8 RateAsPerITAct and 9 ApplicableRate, so moving a grid column
                    // means changing these indexes together.
                    NRIDTAADtlsSchOSInstance.DTAAamt = (long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 0].Value));
                    // Only this text is trimmed; the country name, code and article on the next
                    // lines keep any surrounding spaces in the cell text.
                    NRIDTAADtlsSchOSInstance.NatureOfIncome = sprOS2_Sheet1.Cells[j, 1].Text.Trim();
                    NRIDTAADtlsSchOSInstance.countryname = sprOS2_Sheet1.Cells[j, 2].Text;
                    NRIDTAADtlsSchOSInstance.CountryCode = sprOS2_Sheet1.Cells[j, 3].Text;
                    NRIDTAADtlsSchOSInstance.DTAAarticle = sprOS2_Sheet1.Cells[j, 4].Text;
                    // Rounds to two decimals and then to a whole number, so the stored rate is
                    // always an integer: 7.5 becomes 8, 12.5 becomes 12 under round-half-to-even,
                    // and 12.25 becomes 12.
                    NRIDTAADtlsSchOSInstance.RateAsPerTreaty = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 5].Value), 2));

                    // Compares the cell text with the empty string using binary comparison; a
                    // blank cell gives an empty flag, otherwise only the first character is kept,
                    // so "Yes" is stored as "Y".
                    if ((Operators.CompareString(sprOS2_Sheet1.Cells[j, 6].Text, "", false) != 0))
                    {
                        NRIDTAADtlsSchOSInstance.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[j, 6].Text, 1);
                    }
                    else
                    {
                        NRIDTAADtlsSchOSInstance.TaxRescertifiedFlag = "";
                    }
                    // The emptiness test uses the cell's display Text, but the stored value is the
                    // cell's Value converted to a string, so the two can differ when the cell
                    // formats its value.
                    if ((Operators.CompareString(sprOS2_Sheet1.Cells[j, 7].Text, "", false) != 0))
                    {
                        NRIDTAADtlsSchOSInstance.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[j, 7].Value);
                    }
                    else
                    {
                        NRIDTAADtlsSchOSInstance.ItemNoincl = "";
                    }
                    // Same two-step rounding as RateAsPerTreaty, so this rate and ApplicableRate
                    // are also stored as whole numbers.
                    NRIDTAADtlsSchOSInstance.RateAsPerITAct = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 8].Value), 2));
                    NRIDTAADtlsSchOSInstance.ApplicableRate = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 9].Value), 2));
                    ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(NRIDTAADtlsSchOSInstance);
                }
            }
            {
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(txtExpensesSec57.Text));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(txtDepreciationSec57.Text));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (long)Math.Round(Conversion.Val(txtUsrIntExp57.Text));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (long)Math.Round(Conversion.Val(txtIntExp57.Text));
                // TotDeductions is read from its own box rather than added up from Expenses,
                // Depreciation, UsrIntExp57 and IntExp57 above.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(txtTotalSec57.Text));

                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58.Text));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59.Text));
                // BalanceNoRaceHorse is also taken as displayed, not derived from the gross
                // amounts and deductions set above.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));
            }

            // Assigned on ScheduleOS itself, outside the IncOthThanOwnRaceHorse object, from a
            // separate text box.
            ITR7.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));
            {
                // The race-horse block is also always created; with empty boxes all five of its
                // amounts are 0.
                ITR7.ScheduleOS.IncFromOwnHorse = new ScheduleOSJson.IncFromOwnHorseJson();
                ITR7.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
                ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));

                ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
                ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));

                // The balance is read from its box and is not computed from Receipts, DeductSec57,
                // AmtNotDeductibleUs58 and ProfitChargTaxUs59.
                ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            }

            ITR7.ScheduleOS.IncChargeableFrmOthSrc = (long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text));
            // From here each category reads one fixed row of sprOSAccruDtls. Rows 0 to 8 map in
            // order to IncFrmLottery, IncFrmOnGames, DividendIncUs115BBDA, DividendIncUs115A1ai,
            // DividendIncUs115A1aA, DividendIncUs115AC, DividendIncUs115AD1iDiv, DividendDTAA and
            // DividendIncUs115BBDAaiii, so the grid must keep at least nine rows in that order.
            // Unlike the other grids, this one has no row-count check.
            ITR7.ScheduleOS.IncFrmLottery = new ScheduleOSJson.IncFrmLotteryJson();
            ITR7.ScheduleOS.IncFrmLottery.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            // Columns 1 to 5 fill Upto15Of6, Up16Of6To15Of9, Up16Of9To15Of12, Up16Of12To15Of3 and
            // Up16Of3To31Of3 in that order; column 0 is never read, and every period is assigned,
            // whatever the cell holds.
            ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
            ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
            ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
            ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
            ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
            ITR7.ScheduleOS.IncFrmOnGames = new ScheduleOSJson.IncFrmOnGamesJson();
            ITR7.ScheduleOS.IncFrmOnGames.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            // Row 1 of the same grid, using the same five-column mapping as the lottery row above.
            ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
            ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
            ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
            ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
            ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDA = new ScheduleOSJson.DividendIncUs115BBDAJson();
            ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            // Rows 2 onward follow the identical layout; only the row index and the target object
            // change.
            ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));
            ITR7.ScheduleOS.DividendIncUs115A1ai = new ScheduleOSJson.DividendIncUs115A1aiJson();
            ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
            ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
            ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
            ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
            ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
            ITR7.ScheduleOS.DividendIncUs115A1aA = new ScheduleOSJson.DividendIncUs115A1aAJson();
            ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
            ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
            ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
            ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
            ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));
            ITR7.ScheduleOS.DividendIncUs115AC = new ScheduleOSJson.DividendIncUs115ACJson();
            ITR7.ScheduleOS.DividendIncUs115AC.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
            ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
            ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
            ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
            ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));
            ITR7.ScheduleOS.DividendIncUs115AD1iDiv = new ScheduleOSJson.DividendIncUs115AD1iDivJson();
            ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
            ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
            ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
            ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
            ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));
            ITR7.ScheduleOS.DividendDTAA = new ScheduleOSJson.DividendDTAAJson();
            ITR7.ScheduleOS.DividendDTAA.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            // Row 7 feeds DividendDTAA and is read whether or not the DTAA detail grid earlier had
            // any rows.
            ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
            ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
            ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
            ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
            ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDAaiii = new ScheduleOSJson.DividendIncUs115BBDAaiiiJson();
            ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new ScheduleOSJson.DateRangeTypeOSJson();
            // Row 8 is the last row read; any rows below it in sprOSAccruDtls are ignored by this
            // method.
            ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
            ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));
        }

    
    }
