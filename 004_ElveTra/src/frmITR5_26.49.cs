/*
 * Builds the ScheduleOS section of an ITR5 return object from what the form currently shows. Text
 * boxes and grid sheets (the *_Sheet1 members) are read and copied into newly allocated model
 * objects. Amounts go through Conversion.Val, Math.Round and a cast to long, so blank or
 * non-numeric text becomes 0 and fractions become whole numbers. Totals and balances are copied as
 * displayed rather than recomputed, so the form's own calculations need to have run before this
 * method is called. Repeating groups are read from grid rows by position, and the accrual grid is
 * read at fixed row and column indices.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills ITR5.ScheduleOS in place and returns nothing. Every nested object it touches is
        /// allocated here, so any ScheduleOS already on ITR5 is replaced rather than merged.
        /// Sections fed by grids with no non-empty rows are left as the model's constructors leave
        /// them.
        /// </summary>
        private void GenerateScheduleOS(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            ITR5.ScheduleOS = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson();
            // ScheduleOS has to exist before IncOthThanOwnRaceHorse, and that before any of its
            // fields, so these two allocations come first.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
            // ICHARGE
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
            // The gross dividend and its three parts are read from separate boxes; nothing here
            // checks that the parts add up to DividendGross.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(txtDividendsIncome.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(txtDividend22e.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = (long)Math.Round(Conversion.Val(txtDividend22f.Text));
            // The same holds for interest: InterestGross and the five interest parts after it are
            // independent copies of their boxes, with no sum taken.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(txtInterestIncome.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(txtOSbnksaving.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(txtOSTermDeposit.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(txtOSTaxRefund.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(txtOSPassInc.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(txtOSotherinterest.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(txtRentalIncome.Text));
            // Tot562x is copied from its own box and is not summed from the five 562x detail
            // fields that follow. A total the form has not refreshed goes out unchanged.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(txtTot562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(txtOSOthers.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (long)Math.Round(Conversion.Val(txtOS562XII.Text));
            // OthersInc and its list are created only when the grid has at least one non-empty
            // row. With none, this method leaves OthersInc unset.
            if ((sprOSOther_Sheet1.NonEmptyRowCount > 0))
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.OthersIncJson();
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson>();
                // Rows are read by index from 0 to NonEmptyRowCount - 1, so entries are taken
                // positionally from the top of the grid, with the description in column 0 and the
                // amount in column 1. With a count of 3, rows 0, 1 and 2 each become one list
                // item, in grid order.
                for (short i = 0, loopTo = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    var added = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson(); ;
                    // The description is the cell value converted to a string. The amount goes
                    // through Val and rounding like the text boxes, so a cell holding 250.5
                    // becomes 250.
                    added.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[(int)i, 0].Value);
                    added.OthAmount = (long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[(int)i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(added);
                }
            }
            // IncChargeableSpecialRates here and OthersGross below come from two different boxes,
            // txtOSTotSI and txtIncChrgAtSpecialRate, and this method does not relate them.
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
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));
            // This follows the same positional pattern as OthersInc: description in column 0,
            // amount in column 1, and the list is allocated only when the grid has rows.
            if ((sprOSSI_Sheet1.NonEmptyRowCount > 0))
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new System.Collections.Generic.List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                for (short i = 0, loopTo1 = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i++)
                {
                    var added = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    added.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[(int)i, 0].Value);
                    added.SourceAmount = (long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[(int)i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(added);
                }
            }
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));
            // The pass-through grid uses the same pattern again. Its list is left unset when the
            // grid is empty, while PassThrIncOSChrgblSplRate above is written either way.
            if ((sprOSPTI_Sheet1.NonEmptyRowCount > 0))
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new System.Collections.Generic.List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
                for (short i = 0, loopTo2 = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1); i <= loopTo2; i++)
                {
                    var added = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
                    added.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[(int)i, 0].Value);
                    added.SourceAmount = (long)Math.Round(Conversion.Val(sprOSPTI_Sheet1.Cells[(int)i, 1].Value));
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(added);
                }
            }
            // The whole IncChargblSplRateOS block depends on the sprOS2 grid having rows,
            // including the total taken from txtDTAA. With an empty grid, a non-zero txtDTAA value
            // is not written anywhere.
            if ((sprOS2_Sheet1.NonEmptyRowCount > 0))
            {
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)Math.Round(Conversion.Val(txtDTAA.Text));
                ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                if ((sprOS2_Sheet1.NonEmptyRowCount > 0))
                {
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new System.Collections.Generic.List<BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                    // Each row maps ten columns, 0 to 9, into one detail entry, fixed by position.
                    // Reordering the grid's columns would send values to the wrong fields.
                    for (short i = 0, loopTo3 = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1); i <= loopTo3; i++)
                    {
                        var added = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                        // The amount sits in column 0 here, unlike the other grids where column 0
                        // is the description.
                        added.DTAAamt = (long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[(int)i, 0].Value));
                        // Text columns use the cell's displayed Text. Only NatureOfIncome is
                        // trimmed, so spaces around the country name or code are passed through as
                        // entered.
                        added.NatureOfIncome = sprOS2_Sheet1.Cells[(int)i, 1].Text.Trim();
                        added.CountryName = sprOS2_Sheet1.Cells[(int)i, 2].Text;
                        added.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[(int)i, 3].Text;
                        // Unlike Val, Conversions.ToLong throws an InvalidCastException when the
                        // text is not a number, such as an empty cell. A row with column 4 blank
                        // therefore stops the whole method at this point.
                        added.DTAAarticle = Conversions.ToLong(sprOS2_Sheet1.Cells[(int)i, 4].Text);
                        // RateAsPerTreaty keeps two decimals: Val, then Math.Round to 2 places,
                        // with no cast to long, so 7.456 becomes 7.46.
                        added.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[(int)i, 5].Value), 2);
                        // This is a case-sensitive compare with the empty string. A non-empty cell
                        // sets the flag to its first character, so a cell showing "Yes" yields
                        // "Y"; an empty cell gives an empty string.
                        if (Operators.CompareString(sprOS2_Sheet1.Cells[(int)i, 6].Text, "", false) != 0)
                        {
                            added.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[(int)i, 6].Text, 1);
                        }
                        else
                        {
                            added.TaxRescertifiedFlag = "";
                        }
                        // When column 7's text is non-empty, the cell's Value, not its Text, is
                        // converted. The stored string is the raw value rather than the formatted
                        // display.
                        if (Operators.CompareString(sprOS2_Sheet1.Cells[(int)i, 7].Text, "", false) != 0)
                        {
                            added.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[(int)i, 7].Value);
                        }
                        else
                        {
                            added.ItemNoincl = "";
                        }
                        // These two rates are rounded to two places and then to a whole number
                        // before the cast, so their decimals are dropped. For example, 12.5 stays
                        // 12.5 after the first round, then rounds half to even to 12, while 17.5
                        // becomes 18.
                        added.RateAsPerITAct = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[(int)i, 8].Value), 2));
                        added.ApplicableRate = (long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[(int)i, 9].Value), 2));
                        ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(added);
                    }
                }
            }
            //Deducation Q
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJSon();
            // Expenses, depreciation and their total are each copied from their own box;
            // TotDeductions is not computed from the other two.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(txtExpensesSec57.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(txtDepreciationSec57.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(txtTotalSec57.Text));
            // Amounts not deductible and profits chargeable appear twice in this schedule. They
            // are set here for income other than the race horse, and again under IncFromOwnHorse
            // from separate boxes.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58.Text));
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59.Text));
            // BalanceNoRaceHorse and TotOthSrcNoRaceHorse on the next line come from different
            // boxes, txtIncomeFrmOthSrc and txtOtherIncomeOthSource, and are not checked against
            // each other.
            ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));
            ITR5.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));
            // IncFromOwnHorse is always created, unlike the grid-backed sections above. When all
            // its boxes are blank, each of its fields is 0.
            ITR5.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFromOwnHorseJson();
            ITR5.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));
            ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            // IncChargeableFrmOthSrc is taken as displayed and is not added up here from the two
            // balances just written.
            ITR5.ScheduleOS.IncChargeableFrmOthSrc = (long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text));
            // IncFrmLottery and each block after it read one fixed row of sprOSAccruDtls: row 0
            // here, row 1 for online games, and rows 2 to 9 for the dividend blocks in the order
            // written. Column 0 is never read; columns 1 to 5 go, in order, to the five DateRange
            // fields. Inserting or moving a grid row shifts every later block onto another row's
            // data.
            ITR5.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFrmLotteryJson();
            // Each block gets its own DateRangeTypeOSJson instance. The type is shared but the
            // objects are separate, so writing one block's ranges never changes another's.
            ITR5.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            // Cells are addressed directly rather than by NonEmptyRowCount, so this part reads the
            // grid's layout as fixed regardless of which rows hold values. The cell values go
            // through Val and rounding like the other amounts.
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
            ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
            ITR5.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFrmOnGamesJson();
            ITR5.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            // This is row 1 of the accrual grid. For example, the value in cell [1, 3] goes to
            // Up16Of9To15Of12 of IncFrmOnGames.
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
            ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
            // 115BBDA
            ITR5.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115BBDAJson();
            // Row 2 feeds DividendIncUs115BBDA, with columns 1 to 5 going to the five DateRange
            // fields in the same order as the rows above.
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115BBDAaiiiJson();
            // Row 3 feeds DividendIncUs115BBDAaiii; it is a separate model type from the row 2
            // block even though both use the same DateRange layout.
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
            // 115A1ai
            ITR5.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115A1aiJson();
            // Row 4 feeds DividendIncUs115A1ai.
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));
            // 115A1a_A
            ITR5.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115A1aAJson();
            // Row 5 feeds DividendIncUs115A1aA.
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));
            // 115AC
            ITR5.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115ACJSon();
            // Row 6 feeds DividendIncUs115AC; its model class is named DividendIncUs115ACJSon,
            // with different casing from most other model types.
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));
            // 115AD1iDiv
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1iDivJSon();
            // Row 7 feeds DividendIncUs115AD1iDiv.
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));
            // 115AD1IBd
            ITR5.ScheduleOS.DividendIncUs115AD1IBd = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1IBdSon();
            // Row 8 feeds DividendIncUs115AD1IBd, whose model class is DividendIncUs115AD1IBdSon.
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
            ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));
            // DIVIDEND DTAA
            ITR5.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendDTAAJSon();
            // Row 9 is the last row read and feeds DividendDTAA. No grid row past 9 is used by
            // this method.
            ITR5.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
            ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value));
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value));
            // This is the final assignment. Nothing after it validates or totals the accrual rows,
            // so the five values of each block are exactly the rounded grid cells.
            ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value));
        }
    }
}
