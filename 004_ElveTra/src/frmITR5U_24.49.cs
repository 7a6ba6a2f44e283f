/*
 * Builds the "other sources" schedule of an ITR5 return by copying values from this form's text
 * boxes and spread grids into a new ScheduleOS JSON object on the return passed in. Each text box
 * goes through Conversion.Val and is rounded to a whole long, so blank or non-numeric entries
 * become zero. Totals are copied as displayed, not recalculated, so the form must already hold
 * final computed figures before this runs. Four grids of variable length feed detail lists, each
 * built only when its sheet reports non-empty rows. A fixed nine-row accrual grid supplies, by row
 * position, the five date-range amounts for each income category.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.Office.Interop;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.CalcEngine;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Replaces ITR5.ScheduleOS with a newly built object, so anything the schedule held before
        /// the call is discarded and nothing from it is merged. The method only reads controls and
        /// writes JSON fields. It changes nothing on the form, so calling it again with the same
        /// form state rebuilds the same schedule.
        /// </summary>
        void GenerateScheduleOS(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            ITR5.ScheduleOS = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson();
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
            // Every scalar field below follows this pattern. Conversion.Val reads the leading
            // number of the text and gives 0 for empty or non-numeric input: "12500" gives 12500,
            // "" gives 0, and "1,200" stops at the comma and gives 1. Math.Round then rounds half
            // to even before the cast, so 10.5 becomes 10 and 11.5 becomes 12.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
            // The gross dividend and its two split fields come from three separate boxes, and
            // nothing here checks that the split adds up to the gross.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(txtDividendsIncome.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(txtDividend22e.Text));
            // Gross interest is copied as shown and is independent of the five interest breakdown
            // boxes that follow it.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(txtInterestIncome.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(txtOSbnksaving.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(txtOSTermDeposit.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(txtOSTaxRefund.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(txtOSPassInc.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(txtOSotherinterest.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(txtRentalIncome.Text));
            // Tot562x is copied from its own box, not summed from the four component fields that
            // follow.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(txtTot562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(txtOSOthers.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (long)Math.Round(Conversion.Val(txtOS562XII.Text));
            // The OthersInc wrapper and its list are created only when the grid reports at least
            // one non-empty row. With an empty grid, OthersInc keeps whatever value the newly
            // constructed parent gives it, rather than becoming an empty list.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.OthersIncJson();
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson>();

                // Reads rows 0 through NonEmptyRowCount minus one, in order. Column 0 is the
                // nature of income and column 1 the amount. A row with text but no amount exports
                // an amount of 0 through Val.
                for (var i = 0; i < sprOSOther_Sheet1.NonEmptyRowCount; i++)
                {
                    BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson OtherDtls = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson();
                    // The raw cell value is converted to a string as is, with no trimming, unlike
                    // the nature-of-income column of the DTAA grid further down.
                    OtherDtls.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[i, 0].Value);
                    OtherDtls.OthAmount = (long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OtherDtls);
                }
            }

            // The special-rate total comes from txtOSTotSI, separately from the special-rate
            // detail grid read later, and the two are not reconciled here.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round(Conversion.Val(txtOSTotSI.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round(Conversion.Val(txtOSTot115BBE.Text));//Total
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (long)Math.Round(Conversion.Val(txtWinningfromgame115BBJ.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round(Conversion.Val(txtOS68.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round(Conversion.Val(txtOS69.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round(Conversion.Val(txtOS69A.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round(Conversion.Val(txtOS69B.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round(Conversion.Val(txtOS69C.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round(Conversion.Val(txtOS69D.Text));
            // OthersGross is taken from txtIncChrgAtSpecialRate while its breakdown rows come from
            // sprOSSI, and the code does not compare the sum of the rows against this figure.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));
            // Same row pattern as the OthersInc grid, except that the list is assigned directly to
            // the parent with no wrapper object. It stays unset when the grid is empty.
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();

                for (var i = 0; i < sprOSSI_Sheet1.NonEmptyRowCount; i++)
                {
                    BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson othersGrossDtls = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    othersGrossDtls.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
                    othersGrossDtls.SourceAmount = (long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(othersGrossDtls);
                }
            }
            // The pass-through special-rate amount is read from its own text box regardless of
            // whether the PTI grid below has rows.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));
            // PTI detail rows use the same two-column layout as the special-rate grid: column 0 is
            // the description and column 1 the amount.
            if (sprOSPTI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
                for (var i = 0; i < sprOSPTI_Sheet1.NonEmptyRowCount; i++)
                {
                    BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson PTIOtherDtls = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
                    PTIOtherDtls.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[i, 0].Value);
                    PTIOtherDtls.SourceAmount = (long)Math.Round(Conversion.Val(sprOSPTI_Sheet1.Cells[i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(PTIOtherDtls);
                }
            }
            // The whole IncChargblSplRateOS block, including TotalAmtTaxUsDTAASchOs from txtDTAA,
            // is written only when the DTAA grid has rows. If the grid is empty, a nonzero figure
            // in txtDTAA is not exported.
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)Math.Round(Conversion.Val(txtDTAA.Text));
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                if (sprOS2_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                    // Each row maps ten grid columns, 0 through 9, by fixed index. Moving or
                    // inserting a column in the sheet requires changing the matching indices here.
                    for (var i = 0; i < sprOS2_Sheet1.NonEmptyRowCount; i++)
                    {
                        BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson NRIDTAADtlsSchOS = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                        NRIDTAADtlsSchOS.DTAAamt = (long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value));
                        // Only the nature of income is trimmed. Country name and country code are
                        // copied exactly as the cells display them.
                        NRIDTAADtlsSchOS.NatureOfIncome = sprOS2_Sheet1.Cells[i, 1].Text.Trim();
                        NRIDTAADtlsSchOS.CountryName = sprOS2_Sheet1.Cells[i, 2].Text;
                        NRIDTAADtlsSchOS.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[i, 3].Text;
                        // Unlike the Val-based columns, Conversions.ToLong does not fall back to
                        // 0. Cell text that is not a number raises an InvalidCastException, which
                        // ends the method before the rest of the schedule is filled.
                        NRIDTAADtlsSchOS.DTAAarticle = Conversions.ToLong(sprOS2_Sheet1.Cells[i, 4].Text);
                        // The treaty rate keeps up to two decimals as a double, so a cell holding
                        // 12.5 exports 12.5.
                        NRIDTAADtlsSchOS.RateAsPerTreaty =Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 5].Value),2);
                        // The comparison with false is binary and treats a null string the same as
                        // an empty one. Non-empty text keeps only its first character, so "Yes"
                        // becomes "Y".
                        if (Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "", false) != 0)
                        {
                            NRIDTAADtlsSchOS.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[i, 6].Text, 1);

                        }
                        else
                        {
                            NRIDTAADtlsSchOS.TaxRescertifiedFlag = "";
                        }
                        // Once the cell text is non-empty, the item number is taken from the
                        // cell's Value rather than its displayed Text. Empty text exports an empty
                        // string.
                        if (Operators.CompareString(sprOS2_Sheet1.Cells[i, 7].Text, "", false) != 0)
                        {
                            NRIDTAADtlsSchOS.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[i, 7].Value);
                        }
                        else
                        {
                            NRIDTAADtlsSchOS.ItemNoincl = "";
                        }

                        // The rate is rounded to two decimals and then to a whole number, so no
                        // fractional part survives. For example, 10.25 becomes 10, and 12.5
                        // becomes 12 under half-to-even rounding. The treaty rate above keeps its
                        // decimals, so rates in the same row can differ in precision.
                        NRIDTAADtlsSchOS.RateAsPerITAct = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 8].Value),2));
                        NRIDTAADtlsSchOS.ApplicableRate = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 9].Value),2));

                        // Rows are added in grid order, so the exported list keeps the on-screen
                        // order.
                        ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(NRIDTAADtlsSchOS);
                    }
                }
            }

            // Deductions are built every time, whatever the grids contain, so the object is
            // present even when all its amounts are zero.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJSon();
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(txtExpensesSec57.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(txtDepreciationSec57.Text));
            // TotDeductions is copied from txtTotalSec57 and is not recomputed as Expenses plus
            // Depreciation.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(txtTotalSec57.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59.Text));
            // The balance excluding race horses and the total from other sources (line below) come
            // from two different boxes, and neither is derived here from the gross figures and
            // deductions above.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));
            ITR5.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));

            // The race-horse figures form a separate object. Its balance is read from its own text
            // box, not worked out from receipts minus deductions.
            ITR5.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFromOwnHorseJson();
            ITR5.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            // The overall chargeable figure comes from its own box and is not the sum of the two
            // balances just set.
            ITR5.ScheduleOS.IncChargeableFrmOthSrc = (long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text));

            // sprOSAccruDtls has a fixed layout. Rows 0 to 8 are the nine categories, in the order
            // written below, and columns 1 to 5 are the five date ranges, from Upto15Of6 through
            // Up16Of3To31Of3. Column 0 is never read. Cells are addressed by index only, so
            // inserting or reordering a grid row shifts every later category onto the wrong field.
            ITR5.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFrmLotteryJson();
            ITR5.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            // Row 0 of the accrual grid holds the lottery amounts, one per date-range column.
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));


            // Row 1 holds the online-games amounts. Each category gets its own new DateRange
            // object, so no two categories share one instance.
            ITR5.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFrmOnGamesJson();
            ITR5.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));

            // Row 2 of the accrual grid.
            ITR5.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115BBDAJson();
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));


            // Row 3 of the accrual grid.
            ITR5.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115A1aiJson();
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));

            // Row 4 of the accrual grid.
            ITR5.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115A1aAJson();
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));

            // Row 5 of the accrual grid.
            ITR5.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115ACJSon();
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));

            // Row 6 of the accrual grid.
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1iDivJSon();
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));

            // Row 7 of the accrual grid.
            ITR5.ScheduleOS.DividendIncUs115AD1IBd = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1IBdSon();
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));

            // Row 8 is the last row read. Any rows below it in the grid are ignored, and empty
            // cells in any row export 0 through Val.
            ITR5.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendDTAAJSon();
            ITR5.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));
        }
    }
}
