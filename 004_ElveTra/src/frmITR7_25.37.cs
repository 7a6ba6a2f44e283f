/*
 * Builds the other-sources schedule of the ITR7 JSON object from the amounts and grid rows on this
 * form. GenerateScheduleOS replaces any existing ScheduleOS on the passed object and fills a new
 * one in a fixed order. It first copies single amounts from text boxes, then builds
 * variable-length detail lists from four grids, then the deduction and race-horse figures, and
 * last nine rows of five period amounts read from fixed cells of one grid. Every amount goes
 * through Conversion.Val, Math.Round and a checked cast to long, so text becomes a whole number
 * and an out-of-range value throws instead of wrapping. Two of the loops count with i and j from
 * the enclosing class rather than locals, so those values change as a side effect of the call.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// Every figure is read from a control of this form at the moment of the call, so the
        /// entries and any totals shown in the boxes must already be in place; the method computes
        /// nothing itself beyond text-to-number conversion.
        /// </summary>
        private void GenerateScheduleOS(ref ITR7_25MainJson.ITR7Json ITR7ItrForm)
        {
            // Creating a new ScheduleOS first means a second call rebuilds the schedule from
            // scratch instead of appending to lists left by an earlier call; nothing from a
            // previous ScheduleOS is kept.
            ITR7ItrForm.ScheduleOS = new ITR7_25MainJson.ITR7Json.ScheduleOSJson();
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
            // Conversion.Val reads the leading number in the text and gives 0 for empty or
            // non-numeric text; it stops at the first character it cannot use, so "12,000" gives
            // 12. Math.Round without a digit count rounds halves to even: 1234.5 becomes 1234 and
            // 1235.5 becomes 1236. The checked cast then throws OverflowException for a result
            // beyond the long range. Every amount in this method passes through the same three
            // steps.
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = checked((long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = checked((long)Math.Round(Conversion.Val(txtDividendsIncome.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = checked((long)Math.Round(Conversion.Val(txtDividend22e.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = checked((long)Math.Round(Conversion.Val(txtDividend22f.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = checked((long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = checked((long)Math.Round(Conversion.Val(txtInterestIncome.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = checked((long)Math.Round(Conversion.Val(txtOSbnksaving.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = checked((long)Math.Round(Conversion.Val(txtOSTermDeposit.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = checked((long)Math.Round(Conversion.Val(txtOSTaxRefund.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = checked((long)Math.Round(Conversion.Val(txtOSPassInc.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = checked((long)Math.Round(Conversion.Val(txtOSotherinterest.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = checked((long)Math.Round(Conversion.Val(txtRentalIncome.Text)));
            // Tot562x is copied from its own box, not added up from the four parts set below it,
            // so the JSON is only as consistent as the figures the boxes show.
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = checked((long)Math.Round(Conversion.Val(txtTot562x.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = checked((long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10 = checked((long)Math.Round(Conversion.Val(txtOSIncDisallwnExmpUs10.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = checked((long)Math.Round(Conversion.Val(txtOSOthers.Text)));
            // The OthersInc container and its list are created only when the grid has rows; with
            // an empty grid they are not assigned here and keep whatever the new
            // IncOthThanOwnRaceHorse object holds.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
                ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
                // Rows 0 through NonEmptyRowCount - 1 are read by position, column 0 as the
                // description and column 1 as the amount; with a count of 3, rows 0, 1 and 2 are
                // added in grid order.
                var loopTo = sprOSOther_Sheet1.NonEmptyRowCount - 1;
                // i is not declared in this method, so this loop writes to the class-level
                // counter; after the loop it holds NonEmptyRowCount.
                for (i = 0; i <= loopTo; i++)
                {
                    var oOthersIncDtlsJson = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
                    oOthersIncDtlsJson.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[i, 0].Value);
                    // The amount cell goes through Val like the text boxes, so a non-numeric entry
                    // becomes 0 rather than failing, while the description in the line above is
                    // kept as text.
                    oOthersIncDtlsJson.OthAmount = checked((long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value)));
                    ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(oOthersIncDtlsJson);
                }
            }

            // IncChargeableSpecialRates and OthersGross come from separate boxes and are not
            // derived from the detail rows of sprOSSI_Sheet1, so a total and its rows can differ
            // without any check here.
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = checked((long)Math.Round(Conversion.Val(txtOSTotSI.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = checked((long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = checked((long)Math.Round(Conversion.Val(txtOSTot115BBE.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = checked((long)Math.Round(Conversion.Val(txtOS68.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = checked((long)Math.Round(Conversion.Val(txtOS69.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = checked((long)Math.Round(Conversion.Val(txtOS69A.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = checked((long)Math.Round(Conversion.Val(txtOS69B.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = checked((long)Math.Round(Conversion.Val(txtOS69C.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = checked((long)Math.Round(Conversion.Val(txtOS69D.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = checked((long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text)));
            // Same pattern as the grid above: the list exists only when sprOSSI_Sheet1 has rows,
            // each row gives a description from column 0 and an amount from column 1, and i is
            // again the class-level counter.
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                var loopTo1 = sprOSSI_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var oOthersGrossDtlsJson = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    oOthersGrossDtlsJson.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
                    oOthersGrossDtlsJson.SourceAmount = checked((long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value)));
                    ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(oOthersGrossDtlsJson);
                }
            }

            // PassThrIncOSChrgblSplRate is taken from its box independently of the pass-through
            // rows that follow.
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = checked((long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text)));
            // The pass-through list is created only for a non-empty grid and uses the same two
            // columns as the two grids above.
            if (sprOSPTI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
                // The last row index is cast to short under checked, so a sheet with more than
                // 32768 non-empty rows throws OverflowException here before any row is read; the
                // local intLoop leaves the class counters untouched.
                var loopTo2 = checked((short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1));
                for (short intLoop = 0; intLoop <= loopTo2; intLoop++)
                {
                    var oPTIOthersGrossDtlsJson = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
                    oPTIOthersGrossDtlsJson.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[intLoop, 0].Value);
                    oPTIOthersGrossDtlsJson.SourceAmount = checked((long)Math.Round(Conversion.Val(sprOSPTI_Sheet1.Cells[intLoop, 1].Value)));
                    ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(oPTIOthersGrossDtlsJson);
                }
            }

            // The whole DTAA block, including TotalOSGrossChargblSplRate from txtDTAA, is built
            // only when the grid has rows, so with an empty grid the text box value is not written
            // at all.
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
                ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate = checked((long)Math.Round(Conversion.Val(txtDTAA.Text)));
                ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                var loopTo3 = sprOS2_Sheet1.NonEmptyRowCount - 1;
                // This loop uses the class-level j as its counter; each row supplies ten columns,
                // 0 to 9, mapped in order onto one detail object.
                for (j = 0; j <= loopTo3; j++)
                {
                    var oNRIDTAADtlsSchOSJson = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                    oNRIDTAADtlsSchOSJson.DTAAamt = checked((long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 0].Value)));
                    // Only NatureOfIncome is trimmed; the country name, code and article in
                    // columns 2 to 4 are copied from the cell text as shown.
                    oNRIDTAADtlsSchOSJson.NatureOfIncome = sprOS2_Sheet1.Cells[j, 1].Text.Trim();
                    oNRIDTAADtlsSchOSJson.countryname = sprOS2_Sheet1.Cells[j, 2].Text;
                    oNRIDTAADtlsSchOSJson.CountryCode = sprOS2_Sheet1.Cells[j, 3].Text;
                    oNRIDTAADtlsSchOSJson.DTAAarticle = sprOS2_Sheet1.Cells[j, 4].Text;
                    // The inner Round keeps two decimals and the outer Round then drops them with
                    // halves to even, so 12.5 becomes 12, 13.5 becomes 14 and 15.25 becomes 15;
                    // the rates from columns 8 and 9 below are rounded the same way.
                    oNRIDTAADtlsSchOSJson.RateAsPerTreaty = checked((long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 5].Value), 2)));
                    // Operators.CompareString with false compares exactly and treats a null text
                    // like "", so either case gets an empty flag; otherwise only the first
                    // character of the text is kept, so "Abc" gives "A".
                    if (Operators.CompareString(sprOS2_Sheet1.Cells[j, 6].Text, "", false) != 0)
                    {
                        oNRIDTAADtlsSchOSJson.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[j, 6].Text, 1);
                    }
                    else
                    {
                        oNRIDTAADtlsSchOSJson.TaxRescertifiedFlag = "";
                    }

                    // The test looks at the cell's Text, but the stored string is built from its
                    // Value through Conversions.ToString, so the two can differ where the cell
                    // formats its display.
                    if (Operators.CompareString(sprOS2_Sheet1.Cells[j, 7].Text, "", false) != 0)
                    {
                        oNRIDTAADtlsSchOSJson.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[j, 7].Value);
                    }
                    else
                    {
                        oNRIDTAADtlsSchOSJson.ItemNoincl = "";
                    }

                    oNRIDTAADtlsSchOSJson.RateAsPerITAct = checked((long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 8].Value), 2)));
                    oNRIDTAADtlsSchOSJson.ApplicableRate = checked((long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 9].Value), 2)));
                    // Rows are added in grid order, so row j ends up at position j of
                    // NRIDTAADtlsSchOS.
                    ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(oNRIDTAADtlsSchOSJson);
                }
            }

            // Deductions is always created, even when every box is empty, in which case each field
            // is 0; TotDeductions is copied from txtTotalSec57 rather than summed from the four
            // fields above it.
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = checked((long)Math.Round(Conversion.Val(txtExpensesSec57.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = checked((long)Math.Round(Conversion.Val(txtDepreciationSec57.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = checked((long)Math.Round(Conversion.Val(txtUsrIntExp57.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = checked((long)Math.Round(Conversion.Val(txtIntExp57.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = checked((long)Math.Round(Conversion.Val(txtTotalSec57.Text)));
            // The section 58 and 59 figures are plain copies from their boxes and are not
            // subtracted from or added to any balance here.
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58.Text)));
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59.Text)));
            // BalanceNoRaceHorse, TotOthSrcNoRaceHorse and the later IncChargeableFrmOthSrc are
            // each taken from their own box, so this method does not check that a balance equals
            // gross income less deductions.
            ITR7ItrForm.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text)));
            ITR7ItrForm.ScheduleOS.TotOthSrcNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text)));
            // The race-horse block is created on every call, with its own section 57, 58 and 59
            // figures kept apart from those of the non-race-horse income above.
            ITR7ItrForm.ScheduleOS.IncFromOwnHorse = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncFromOwnHorseJson();
            ITR7ItrForm.ScheduleOS.IncFromOwnHorse.Receipts = checked((long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text)));
            ITR7ItrForm.ScheduleOS.IncFromOwnHorse.DeductSec57 = checked((long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text)));
            ITR7ItrForm.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text)));
            ITR7ItrForm.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text)));
            // The race-horse balance is read from txtBalanceRaceHorseIncome, not worked out from
            // receipts less deductions.
            ITR7ItrForm.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = checked((long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            ITR7ItrForm.ScheduleOS.IncChargeableFrmOthSrc = checked((long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text)));
            ITR7ItrForm.ScheduleOS.IncFrmLottery = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncFrmLotteryJson();
            // The accrual grid is read at fixed cells: each row holds one income kind and columns
            // 1 to 5 hold the five period amounts in the order Upto15Of6, Up16Of6To15Of9,
            // Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3, with column 0 never read. Row 0
            // feeds IncFrmLottery, and rows 0 to 8 are read whether or not the user filled them.
            ITR7ItrForm.ScheduleOS.IncFrmLottery.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)));
            ITR7ItrForm.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)));
            ITR7ItrForm.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)));
            ITR7ItrForm.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)));
            ITR7ItrForm.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)));
            // Row 1 feeds IncFrmOnGames with the same column layout as row 0.
            ITR7ItrForm.ScheduleOS.IncFrmOnGames = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.IncFrmOnGamesJson();
            ITR7ItrForm.ScheduleOS.IncFrmOnGames.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value)));
            ITR7ItrForm.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)));
            ITR7ItrForm.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)));
            ITR7ItrForm.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value)));
            ITR7ItrForm.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value)));
            // Rows 2 to 8 each feed a separate dividend object; every one gets its own new
            // DateRangeTypeOSJson, so no two schedules share a date-range instance and a later
            // change to one leaves the others alone.
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDA = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115BBDAJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDA.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1ai = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115A1aiJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1ai.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1aA = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115A1aAJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1aA.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AC = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115ACJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115AC.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AD1iDiv = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115AD1iDivJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value)));
            // Row 7 goes to DividendDTAA, using the same five columns as every other row of this
            // grid.
            ITR7ItrForm.ScheduleOS.DividendDTAA = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DividendDTAAJson();
            ITR7ItrForm.ScheduleOS.DividendDTAA.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value)));
            ITR7ItrForm.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value)));
            ITR7ItrForm.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value)));
            ITR7ItrForm.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value)));
            ITR7ItrForm.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value)));
            // Row 8 is the last row read; any row below it in the grid does not reach the JSON
            // unless another block of this shape is added after this one.
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDAaiii = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115BBDAaiiiJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new ITR7_25MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value)));
            ITR7ItrForm.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value)));
        }
    }
}
