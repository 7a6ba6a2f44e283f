/*
 * Copies the "other sources" income section of the form into the ITR7 JSON model that the caller
 * passes by reference. Each text box and grid cell is parsed with Conversion.Val and rounded to a
 * whole Int64, and every nested object is created before its members are set. Totals and balances
 * are copied as the form shows them; nothing here adds up the parts. The grid loops use the
 * form-level counters i and j. Detail lists exist only when their grid has rows, while the accrual
 * breakup is always read from fixed cells.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using Newtonsoft.Json;
using System.Collections.Generic;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        /// <summary>
        /// ITR7 is passed by ref so that the new ScheduleOS object built here stays attached to the
        /// caller's model after the method returns.
        /// </summary>
        private void GenerateScheduleOS(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            {
                // Assigns a fresh ScheduleOS object, so anything set on the old one by an earlier
                // call is dropped, not merged.
                ITR7.ScheduleOS = new ITR7_24MainJson.ITR7Json.ScheduleOSJson();
                // The child object has to exist before any amount below can be set on it;
                // assigning to a member of a null child would throw a NullReferenceException.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
                //--- Schedule OS Start ---
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOtherGrossIncome.Text)));
                // Val reads only the leading numeric part of the text. Empty or non-numeric text
                // gives 0, and "1,000" gives 1 because the comma stops the parse.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = Convert.ToInt64(Math.Round(Conversion.Val(this.txtDividendsIncome.Text)));
                // Math.Round on a double rounds halves to even by default, so 2.5 becomes 2 and
                // 3.5 becomes 4 before Convert.ToInt64 turns it into a long.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = Convert.ToInt64(Math.Round(Conversion.Val(this.txtDividend22e.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = Convert.ToInt64(Math.Round(Conversion.Val(this.txtDividendOthThan22e.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = Convert.ToInt64(Math.Round(Conversion.Val(this.txtInterestIncome.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSbnksaving.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSTermDeposit.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSTaxRefund.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSPassInc.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSotherinterest.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = Convert.ToInt64(Math.Round(Conversion.Val(this.txtRentalIncome.Text)));
                // The 56(2)(x) total is read from its own text box, not summed from the four
                // property fields below it, so the two can disagree if the box was not refreshed.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = Convert.ToInt64(Math.Round(Conversion.Val(this.txtTot562x.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSaggrtvaluewithoutcons562x.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(this.txtimmovpropwithoutcons562x.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = Convert.ToInt64(Math.Round(Conversion.Val(this.txtimmovpropinadeqcons562x.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(this.txtanyotherpropwithoutcons562x.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = Convert.ToInt64(Math.Round(Conversion.Val(this.txtanyotherpropinadeqcons562x.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSIncDisallwnExmpUs10.Text)));
                // AnyOtherIncome holds the single total box. The row-by-row breakup of the same
                // heading comes from the sprOSOther grid below.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSOthers.Text)));
                // OthersInc and its list are created only when the grid has rows; with an empty
                // grid OthersInc stays unassigned on the new ScheduleOS.
                if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
                    ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
                    // For example, 3 non-empty rows give loopTo = 2, so rows 0, 1 and 2 are read.
                    int loopTo = sprOSOther_Sheet1.NonEmptyRowCount - 1;
                    // i is not declared in this method; it is a counter of the form, so it is left
                    // at loopTo + 1 once the loop ends.
                    for (i = 0; i <= loopTo; i++)
                    {
                        ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson OthIncDtls = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
                        // Column 0 holds the description and is copied as it stands, without
                        // trimming.
                        OthIncDtls.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[i, 0].Value);
                        // Column 1 holds the amount. The cell Value is parsed with Val, so text
                        // such as "500 Rs" still yields 500.
                        OthIncDtls.OthAmount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSOther_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OthIncDtls);
                    }
                }
                //---Chargeable to tax at special rates---
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSTotSI.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = Convert.ToInt64(Math.Round(Conversion.Val(this.txtWinningFromLotteries.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSTot115BBE.Text)));
                // The amounts under sections 68 to 69D are copied one box each, and none of them
                // is folded into OthersGross here.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOS68.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOS69.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOS69A.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOS69B.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOS69C.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOS69D.Text)));
                // OthersGross comes from the special-rate total box, while its per-source rows
                // come from the sprOSSI grid.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = Convert.ToInt64(Math.Round(Conversion.Val(this.txtIncChrgAtSpecialRate.Text)));
                // The same pattern as the grid above: the list is built only when sprOSSI has
                // rows, otherwise OthersGrossDtls is left unset.
                if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                    int loopTo1 = sprOSSI_Sheet1.NonEmptyRowCount - 1;
                    // This loop reuses the form counter i, so its value from the earlier loop does
                    // not matter; the for statement resets it to 0.
                    for (i = 0; i <= loopTo1; i++)
                    {
                        ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson OthIncDtls = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                        OthIncDtls.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
                        // Each row becomes one OthersGrossDtls entry, with column 0 as the
                        // description and column 1 as the rounded amount.
                        OthIncDtls.SourceAmount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSSI_Sheet1.Cells[i, 1].Value))));
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OthIncDtls);
                    }
                }
                {
                    //---Income chargeable to tax at special rates---
                    ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOS_SI_PassIncome.Text)));
                    // Pass-through income taxed at special rates has its own grid, sprOSPTI, with
                    // the same two-column layout.
                    if (sprOSPTI_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
                        short i2 = 0;
                        // The row count is cast to short because the local counter i2 is a short,
                        // unlike the form counter i used by the other loops.
                        short loopTo2 = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
                        for (i2 = 0; i2 <= loopTo2; i2++)
                        {
                            ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson PTIOthIncDtls = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
                            PTIOthIncDtls.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[i2, 0].Value);
                            // Amounts go through the same path as elsewhere: Val, round half to
                            // even, then Int64.
                            PTIOthIncDtls.SourceAmount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTI_Sheet1.Cells[i2, 1].Value))));
                            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(PTIOthIncDtls);
                        }
                    }

                    // The DTAA block is built only when sprOS2 has rows. In that case its total
                    // from txtDTAA is set as well; otherwise TotalOSGrossChargblSplRate is never
                    // written.
                    if (sprOS2_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate = Convert.ToInt64(Math.Round(Conversion.Val(this.txtDTAA.Text)));
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                        // This loop uses the form-level counter j, not i.
                        int loopTo3 = sprOS2_Sheet1.NonEmptyRowCount - 1;
                        for (j = 0; j <= loopTo3; j++)
                        {
                            ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson NRIDTAA = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                            // In this grid the amount is in column 0 and the text fields follow
                            // it, which is the reverse of the grids above.
                            NRIDTAA.DTAAamt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[j, 0].Value))));
                            // Only the nature of income is trimmed. Country name, country code and
                            // article are copied from the cell Text untrimmed.
                            NRIDTAA.NatureOfIncome = sprOS2_Sheet1.Cells[j, 1].Text.Trim();
                            NRIDTAA.countryname = sprOS2_Sheet1.Cells[j, 2].Text;
                            NRIDTAA.CountryCode = sprOS2_Sheet1.Cells[j, 3].Text;
                            NRIDTAA.DTAAarticle = sprOS2_Sheet1.Cells[j, 4].Text;
                            // The rate is rounded twice, first to 2 decimals and then to a whole
                            // number, both half to even. For example, 12.345 gives about 12.35 and
                            // then 12, while 3.499 gives 3.5 and then 4.
                            NRIDTAA.RateAsPerTreaty = Convert.ToInt64(Math.Round(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[j, 5].Value)), 2)));
                            // The comparison with "" is a binary (ordinal) one, so a cell whose
                            // Text is only spaces counts as non-empty.
                            if (Operators.CompareString(sprOS2_Sheet1.Cells[j, 6].Text, "", false) != 0)
                            {
                                // Keeps only the first character of the cell text, so "Yes" is
                                // stored as "Y".
                                NRIDTAA.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[j, 6].Text, 1);
                            }
                            else
                            {
                                // Blank cells give an empty string, not null, so the flag member
                                // is always assigned.
                                NRIDTAA.TaxRescertifiedFlag = "";
                            }
                            // Whether the cell is blank is tested on its Text, but the stored
                            // value is taken from its Value.
                            if (Operators.CompareString(sprOS2_Sheet1.Cells[j, 7].Text, "", false) != 0)
                            {
                                // Conversions.ToString turns the Value object into a string, so a
                                // number in the cell becomes its digits as text.
                                NRIDTAA.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[j, 7].Value);
                            }
                            else
                            {
                                NRIDTAA.ItemNoincl = "";
                            }
                            // The rate under the Act uses the same two-step rounding as the treaty
                            // rate.
                            NRIDTAA.RateAsPerITAct = Convert.ToInt64(Math.Round(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[j, 8].Value)), 2)));
                            // The applicable rate is read from column 9 of the grid, not worked
                            // out from the two rates before it.
                            NRIDTAA.ApplicableRate = Convert.ToInt64(Math.Round(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[j, 9].Value)), 2)));
                            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(NRIDTAA);
                        }

                    }
                }
                // Section 57 deductions are grouped in their own object, which is created on every
                // call whatever the grids hold.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = Convert.ToInt64(Math.Round(Conversion.Val(this.txtExpensesSec57.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = Convert.ToInt64(Math.Round(Conversion.Val(this.txtDepreciationSec57.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtUsrIntExp57.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtIntExp57.Text)));
                // TotDeductions is copied from txtTotalSec57, not summed from the four deduction
                // fields above, so the form must keep that box in step.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = Convert.ToInt64(Math.Round(Conversion.Val(this.txtTotalSec57.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSDed58.Text)));
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSDed59.Text)));
                // The balance excluding race horses is taken as displayed; it is not income minus
                // deductions computed here.
                ITR7.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(this.txtIncomeFrmOthSrc.Text)));
                // This total sits on ScheduleOS itself, one level above IncOthThanOwnRaceHorse.
                ITR7.ScheduleOS.TotOthSrcNoRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOtherIncomeOthSource.Text)));

                //--- Schedule OS-Horse Start ---
                ITR7.ScheduleOS.IncFromOwnHorse = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncFromOwnHorseJson();
                // Race-horse income is kept in a separate object with its own section 57, 58 and
                // 59 amounts, distinct from the ones above.
                ITR7.ScheduleOS.IncFromOwnHorse.Receipts = Convert.ToInt64(Math.Round(Conversion.Val(this.txtReceiptRaceHorse.Text)));
                ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtDeductionSec57RaceHorse.Text)));
                ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSDed58RaceHor.Text)));
                ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOSDed59RaceHor.Text)));
                // The race-horse balance is copied from its box, not derived from receipts minus
                // deductions.
                ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(this.txtBalanceRaceHorseIncome.Text)));
                // The overall chargeable amount is also taken from a single box and is not the sum
                // of the two balances.
                ITR7.ScheduleOS.IncChargeableFrmOthSrc = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOtherSourceIncome.Text)));
                ITR7.ScheduleOS.IncFrmLottery = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncFrmLotteryJson();
                // All accrual breakups share the DateRangeTypeOSJson shape, with five period
                // buckets that map to grid columns 1 to 5.
                ITR7.ScheduleOS.IncFrmLottery.DateRange = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
                // sprOSAccruDtls is read at fixed cells with no row-count check: row 0 is lottery
                // income. Column 0 is never read.
                ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value))));
                ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value))));
                ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value))));
                ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value))));
                ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value))));
                // Row 1 of the accrual grid feeds the online games breakup.
                ITR7.ScheduleOS.IncFrmOnGames = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.IncFrmOnGamesJson();
                ITR7.ScheduleOS.IncFrmOnGames.DateRange = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
                ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 1].Value))));
                ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 2].Value))));
                ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 3].Value))));
                ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 4].Value))));
                ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 5].Value))));
                // Row 2 feeds the 115BBDA dividend breakup.
                ITR7.ScheduleOS.DividendIncUs115BBDA = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115BBDAJson();
                ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
                ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 1].Value))));
                ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 2].Value))));
                ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 3].Value))));
                ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 4].Value))));
                ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 5].Value))));
                // Row 3 feeds the 115A(1)(a)(i) dividend breakup.
                ITR7.ScheduleOS.DividendIncUs115A1ai = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115A1aiJson();
                ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
                ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 1].Value))));
                ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 2].Value))));
                ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 3].Value))));
                ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 4].Value))));
                ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 5].Value))));
                // Row 4 feeds the 115A(1)(a)(A) dividend breakup.
                ITR7.ScheduleOS.DividendIncUs115A1aA = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115A1aAJson();
                ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
                ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 1].Value))));
                ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 2].Value))));
                ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 3].Value))));
                ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 4].Value))));
                ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 5].Value))));
                // Row 5 feeds the 115AC dividend breakup.
                ITR7.ScheduleOS.DividendIncUs115AC = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115ACJson();
                ITR7.ScheduleOS.DividendIncUs115AC.DateRange = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
                ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 1].Value))));
                ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 2].Value))));
                ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 3].Value))));
                ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 4].Value))));
                ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 5].Value))));
                // Row 6 feeds the 115AD(1)(i) dividend breakup.
                ITR7.ScheduleOS.DividendIncUs115AD1iDiv = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115AD1iDivJson();
                ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
                ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 1].Value))));
                ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 2].Value))));
                ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 3].Value))));
                ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 4].Value))));
                ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 5].Value))));
                // Row 7, the last row read, feeds the DTAA dividend breakup. So the accrual grid
                // needs at least 8 rows and 6 columns for these indexes to exist.
                ITR7.ScheduleOS.DividendDTAA = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DividendDTAAJson();
                ITR7.ScheduleOS.DividendDTAA.DateRange = new ITR7_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
                ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 1].Value))));
                ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 2].Value))));
                ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 3].Value))));
                ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 4].Value))));
                // Empty cells parse to 0, so every bucket on every breakup is set to a number,
                // zero when nothing was entered.
                ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 5].Value))));

            }
        }
    }
}
