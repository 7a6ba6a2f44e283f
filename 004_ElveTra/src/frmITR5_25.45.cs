/*
 * Builds the ScheduleOS part of an ITR5 return object from the values currently shown on this
 * form. It reads text boxes and spreadsheet grids and writes nothing back to them. Scalar amounts
 * all follow one pattern: Conversion.Val parses the text, Math.Round makes it whole, and a checked
 * cast turns it into a long. Four grids become detail lists, and each is filled only when its
 * sheet reports non-empty rows. A fixed accrual grid supplies five period amounts for each of ten
 * income categories. The only order the code needs is that each parent object is created before
 * its fields or children are set.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using json = BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_25
    {
        /// <summary>
        /// Replaces ITR5.ScheduleOS with a freshly built object on every call, so anything the
        /// caller had in ScheduleOS before is discarded, while the rest of ITR5 is left alone. Val
        /// reads only the leading number of the text and gives 0 for a blank or non-numeric box:
        /// "1,500" becomes 1 because Val stops at the comma, and "" becomes 0. Math.Round uses
        /// banker's rounding, so 10.5 gives 10 and 11.5 gives 12. A value outside the long range
        /// makes the checked cast throw an OverflowException, which stops the build part way
        /// through.
        /// </summary>
        private void GenerateScheduleOS(ref json.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
			// The schedule object must exist before IncOthThanOwnRaceHorse is attached, and that
			// child must exist before any of the field assignments that follow.
			ITR5.ScheduleOS = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson();
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
			// Each assignment from here down to SumRecdPrYrBusTRU562xii copies one text box into
			// one field with the same Val, round and cast steps; a box holding "2500.75" yields
			// 2501 and an empty box yields 0.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = checked((long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text)));
			// DividendGross is read from its own box and is not added up from the three dividend
			// fields below it, so the JSON carries whatever total the form shows.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = checked((long)Math.Round(Conversion.Val(txtDividendsIncome.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = checked((long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = checked((long)Math.Round(Conversion.Val(txtDividend22e.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = checked((long)Math.Round(Conversion.Val(txtDividend22f.Text)));
			// InterestGross is likewise taken as displayed rather than summed from the savings,
			// term deposit, refund, pass-through and other interest fields that follow.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = checked((long)Math.Round(Conversion.Val(txtInterestIncome.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = checked((long)Math.Round(Conversion.Val(txtOSbnksaving.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = checked((long)Math.Round(Conversion.Val(txtOSTermDeposit.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = checked((long)Math.Round(Conversion.Val(txtOSTaxRefund.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = checked((long)Math.Round(Conversion.Val(txtOSPassInc.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = checked((long)Math.Round(Conversion.Val(txtOSotherinterest.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = checked((long)Math.Round(Conversion.Val(txtRentalIncome.Text)));
			// Tot562x comes from its own box, not from the five component fields after it, so the
			// total and its parts agree only if the form keeps them in step.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = checked((long)Math.Round(Conversion.Val(txtTot562x.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = checked((long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = checked((long)Math.Round(Conversion.Val(txtOSOthers.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = checked((long)Math.Round(Conversion.Val(txtOS562XII.Text)));
			// The other-income detail list is built only when the grid has at least one non-empty
			// row; with none, OthersInc is not assigned here and keeps whatever the newly created
			// parent object holds.
			if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new json.ITR5_25MainJson.ITRJson.ITR5Json.OthersIncJson();
				ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<json.ITR5_25MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson>();
				// NonEmptyRowCount is used as the number of rows to read starting at row 0, so a
				// count of 3 gives lastRow 2 and reads rows 0, 1 and 2. The counter is a short
				// with checked arithmetic, so a count of 32768 or more raises an
				// OverflowException, either in this cast or in the increment at the end of the
				// loop.
				short lastRow = checked((short)(sprOSOther_Sheet1.NonEmptyRowCount - 1));
				short row = 0;
				while (row <= lastRow)
				{
					// Column 0 gives the nature of income as a string and column 1 the amount,
					// converted like the text boxes, so a cell holding 1200.5 yields 1200 by
					// banker's rounding.
					ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(new json.ITR5_25MainJson.ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson
					{
						OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[row, 0].Value),
						OthAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSOther_Sheet1.Cells[row, 1].Value))))
					});
					row = checked((short)(row + 1));
				}
			}
			// The special-rate, lottery, game-winnings and unexplained-income amounts are copied
			// one box per field in the same way as the earlier amounts.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = checked((long)Math.Round(Conversion.Val(txtOSTotSI.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = checked((long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = checked((long)Math.Round(Conversion.Val(txtOSTot115BBE.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = checked((long)Math.Round(Conversion.Val(txtWinningfromgame115BBJ.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = checked((long)Math.Round(Conversion.Val(txtOS68.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = checked((long)Math.Round(Conversion.Val(txtOS69.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = checked((long)Math.Round(Conversion.Val(txtOS69A.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = checked((long)Math.Round(Conversion.Val(txtOS69B.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = checked((long)Math.Round(Conversion.Val(txtOS69C.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = checked((long)Math.Round(Conversion.Val(txtOS69D.Text)));
			// OthersGross comes from a text box, while its breakdown is read from a separate grid
			// below; nothing here checks that the grid rows add up to this figure.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = checked((long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text)));

			// Uses the same row loop as the other-income grid, but here the list is set directly
			// on IncOthThanOwnRaceHorse with no wrapper object; with no non-empty rows the list is
			// not assigned.
			if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
				short lastRow = checked((short)(sprOSSI_Sheet1.NonEmptyRowCount - 1));
				short row = 0;
				while (row <= lastRow)
				{
					ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson
					{
						SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[row, 0].Value),
						SourceAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSSI_Sheet1.Cells[row, 1].Value))))
					});
					row = checked((short)(row + 1));
				}
			}
			// The pass-through total is set here, and its breakdown is read from a third grid with
			// the same two-column layout: description, then amount.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = checked((long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text)));

			// Same bounds and overflow behaviour as the loops above; each row becomes one
			// description and amount pair.
			if (sprOSPTI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
				short lastRow = checked((short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1));
				short row = 0;
				while (row <= lastRow)
				{
					ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson
					{
						SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[row, 0].Value),
						SourceAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTI_Sheet1.Cells[row, 1].Value))))
					});
					row = checked((short)(row + 1));
				}
			}

			// The whole DTAA block, including the total from txtDTAA, is created only when the
			// DTAA grid has rows, so a figure typed into txtDTAA while the grid is empty is not
			// written to the JSON.
			if (sprOS2_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
				ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = checked((long)Math.Round(Conversion.Val(txtDTAA.Text)));
				ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
				// This test has the same condition as the enclosing one, so inside this block it
				// always holds and the list is always created.
				if (sprOS2_Sheet1.NonEmptyRowCount > 0)
				{
					ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
					// Each row fills ten fields from columns 0 to 9. The amount and the rates read
					// the cell Value through Val, while nature, country name, country code and
					// article use the displayed Text. Only the nature is trimmed. The article goes
					// through Conversions.ToLong, which, unlike Val, raises an exception for blank
					// or non-numeric text instead of giving 0.
					short lastRow = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
					short row = 0;
					while (row <= lastRow)
					{
						// The treaty rate keeps two decimals, so 15.456 becomes 15.46. The IT Act
						// rate and the applicable rate are rounded to two places and then rounded
						// again and cast, so 7.456 becomes 7.46 and then 7. The flag keeps only
						// the first character of its text, so "Yes" gives "Y". Both the flag and
						// the item number become "" when their cell text is blank.
						ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson
						{
							DTAAamt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[row, 0].Value)))),
							NatureOfIncome = sprOS2_Sheet1.Cells[row, 1].Text.Trim(),
							CountryName = sprOS2_Sheet1.Cells[row, 2].Text,
							CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[row, 3].Text,
							DTAAarticle = Conversions.ToLong(sprOS2_Sheet1.Cells[row, 4].Text),
							RateAsPerTreaty = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[row, 5].Value)), 2),
							TaxRescertifiedFlag = ((Operators.CompareString(sprOS2_Sheet1.Cells[row, 6].Text, "", false) != 0) ? Strings.Left(sprOS2_Sheet1.Cells[row, 6].Text, 1) : ""),
							ItemNoincl = ((Operators.CompareString(sprOS2_Sheet1.Cells[row, 7].Text, "", false) != 0) ? Conversions.ToString(sprOS2_Sheet1.Cells[row, 7].Value) : ""),
							RateAsPerITAct = checked((long)Math.Round(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[row, 8].Value)), 2))),
							ApplicableRate = checked((long)Math.Round(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[row, 9].Value)), 2)))
						});
						row = checked((short)(row + 1));
					}
				}
			}

			// Deductions is always created, so when all three boxes are blank each field is 0.
			// TotDeductions is read from its own box, not added up from Expenses and Depreciation.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJSon();
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = checked((long)Math.Round(Conversion.Val(txtExpensesSec57.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = checked((long)Math.Round(Conversion.Val(txtDepreciationSec57.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = checked((long)Math.Round(Conversion.Val(txtTotalSec57.Text)));
			// The amounts not deductible and the profits charged to tax are also taken straight
			// from their boxes, with no check against the deduction figures above.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58.Text)));
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59.Text)));
			// The balance and the total of other-source income without race horses are copied as
			// displayed, so they match the lines above only as far as the form keeps them
			// consistent.
			ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text)));
			ITR5.ScheduleOS.TotOthSrcNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text)));
			// Race-horse income gets its own object, always created, whose receipts, deduction,
			// two adjustments and balance each come from a separate text box.
			ITR5.ScheduleOS.IncFromOwnHorse = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFromOwnHorseJson();
			ITR5.ScheduleOS.IncFromOwnHorse.Receipts = checked((long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text)));
			ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57 = checked((long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text)));
			ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text)));
			ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text)));
			ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = checked((long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text)));
			// IncChargeableFrmOthSrc is set after both the race-horse and non-race-horse blocks,
			// but it is read from its own box rather than computed from their balances here.
			ITR5.ScheduleOS.IncChargeableFrmOthSrc = checked((long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text)));
			// Ten categories from here on each get a new DateRange object filled from one fixed
			// row of the accrual grid: lottery winnings from row 0, online games from row 1, and
			// so on down to DTAA dividends at row 9. Column 0 is never read. Columns 1 to 5 map in
			// order to Upto15Of6, Up16Of6To15Of9, Up16Of9To15Of12, Up16Of12To15Of3 and
			// Up16Of3To31Of3.
			ITR5.ScheduleOS.IncFrmLottery = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFrmLotteryJson();
			ITR5.ScheduleOS.IncFrmLottery.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			// Rows are addressed by fixed index rather than by any label, so moving a row in the
			// grid moves its amounts into another category. A cell holding 4999.5 becomes 5000 by
			// banker's rounding, and a blank cell gives 0.
			ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value))));
			ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value))));
			ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value))));
			ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value))));
			ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value))));
			// Online-game winnings use row 1 of the same grid, with the same five period columns.
			ITR5.ScheduleOS.IncFrmOnGames = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncFrmOnGamesJson();
			ITR5.ScheduleOS.IncFrmOnGames.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 1].Value))));
			ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 2].Value))));
			ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 3].Value))));
			ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 4].Value))));
			ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 5].Value))));
			// Each category gets its own DateRange instance, so no two categories share a period
			// breakdown and setting one never changes another; this one reads row 2.
			ITR5.ScheduleOS.DividendIncUs115BBDA = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115BBDAJson();
			ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 1].Value))));
			ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 2].Value))));
			ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 3].Value))));
			ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 4].Value))));
			ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 5].Value))));
			// Reads row 3 of the accrual grid into this dividend category's five periods.
			ITR5.ScheduleOS.DividendIncUs115BBDAaiii = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115BBDAaiiiJson();
			ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 1].Value))));
			ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 2].Value))));
			ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 3].Value))));
			ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 4].Value))));
			ITR5.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 5].Value))));
			// Reads row 4 of the accrual grid, columns 1 to 5 in the same period order.
			ITR5.ScheduleOS.DividendIncUs115A1ai = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115A1aiJson();
			ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 1].Value))));
			ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 2].Value))));
			ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 3].Value))));
			ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 4].Value))));
			ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 5].Value))));
			// Reads row 5 of the accrual grid.
			ITR5.ScheduleOS.DividendIncUs115A1aA = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115A1aAJson();
			ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 1].Value))));
			ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 2].Value))));
			ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 3].Value))));
			ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 4].Value))));
			ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 5].Value))));
			// Reads row 6 of the accrual grid.
			ITR5.ScheduleOS.DividendIncUs115AC = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115ACJSon();
			ITR5.ScheduleOS.DividendIncUs115AC.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 1].Value))));
			ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 2].Value))));
			ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 3].Value))));
			ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 4].Value))));
			ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 5].Value))));
			// Reads row 7 of the accrual grid.
			ITR5.ScheduleOS.DividendIncUs115AD1iDiv = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1iDivJSon();
			ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 1].Value))));
			ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 2].Value))));
			ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 3].Value))));
			ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 4].Value))));
			ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 5].Value))));
			// Reads row 8 of the accrual grid.
			ITR5.ScheduleOS.DividendIncUs115AD1IBd = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1IBdSon();
			ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 1].Value))));
			ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 2].Value))));
			ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 3].Value))));
			ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 4].Value))));
			ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 5].Value))));
			// Reads row 9, the last fixed row this method takes from the accrual grid; any later
			// rows the grid may have are not read.
			ITR5.ScheduleOS.DividendDTAA = new json.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.DividendDTAAJSon();
			ITR5.ScheduleOS.DividendDTAA.DateRange = new json.ITR5_25MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson();
			ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 1].Value))));
			ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 2].Value))));
			ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 3].Value))));
			ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 4].Value))));
			ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 5].Value))));
		}
    }
}
