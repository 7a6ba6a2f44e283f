/*
 * Builds the Schedule OS part of an ITR-7 JSON object from the form's controls. Text boxes supply
 * single amounts, four grids supply variable-length detail lists, and a fifth grid supplies fixed
 * rows of amounts split into five periods. Every amount passes through Conversion.Val, Math.Round
 * and a cast to long, so each field ends up a whole number even when the control holds a fraction.
 * The method only copies values and does not add parts into totals or check them, so the form's
 * own calculations must already have filled the total boxes. The ScheduleOS passed by reference is
 * replaced on entry, so anything it held before is dropped.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using System.IO.Compression;
using Newtonsoft.Json;
using System.Data.OleDb;
using Microsoft.VisualBasic.CompilerServices;



namespace ElveTra
{
    public partial class frmITR7U_24
    {
                // ============ iTR ============
		private void GenerateScheduleOS(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
		{
			ITR7.ScheduleOS = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson();
			// IncOthThanOwnRaceHorse is created unconditionally before its fields are set, while
			// the optional nested objects further down are created only when their grid has rows.
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
			// Conversion.Val reads only the leading number of the text and gives 0 for empty or
			// non-numeric text, so "1,500" yields 1. Math.Round then rounds half to even, so
			// 1234.5 becomes 1234 and 1235.5 becomes 1236 before the cast.
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(txtDividendsIncome.Text));
            // Dividend22e and DividendOthThan22e are copied separately from DividendGross, and
            // nothing here makes them add up to it.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(txtDividend22e.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(txtInterestIncome.Text));
            // The interest parts from here to IntrstFrmOthers are stored next to InterestGross
            // without being summed or compared with it.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(txtOSbnksaving.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(txtOSTermDeposit.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(txtOSTaxRefund.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(txtOSPassInc.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(txtOSotherinterest.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(txtRentalIncome.Text));
            // Tot562x comes from its own text box rather than from the five 562x fields that
            // follow, so it matches them only if the form has already computed it.
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(txtTot562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
            ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10 = (long)Math.Round(Conversion.Val(txtOSIncDisallwnExmpUs10.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(txtOSOthers.Text));
			// OthersInc and its list are created only when the grid has at least one non-empty
			// row; otherwise they are not assigned here. Rows 0 to NonEmptyRowCount - 1 are read,
			// with column 0 as the nature and column 1 as the amount.
			if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
				// Integer arithmetic inside checked throws OverflowException instead of wrapping.
				// Because the count is above zero, the subtraction below cannot overflow.
				checked {
                    int loopTo = sprOSOther_Sheet1.NonEmptyRowCount - 1;
                    // i is not declared in this method, so this loop uses a counter declared
                    // outside it and leaves that counter at NonEmptyRowCount when it ends.
                    for (i = 0; i <= loopTo; i++)
                    {
                        var OthersIncDtlsJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
                        OthersIncDtlsJson.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[i, 0].Value);
                        // A row whose amount cell holds non-numeric text still adds an entry, with
                        // OthAmount 0.
                        OthersIncDtlsJson.OthAmount = (long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OthersIncDtlsJson);
                    }
				}
			}
			// IncChargeableSpecialRates is taken from txtOSTotSI as entered; the special-rate
			// components below are not added into it.
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round(Conversion.Val(txtOSTotSI.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round(Conversion.Val(txtOSTot115BBE.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round(Conversion.Val(txtOS68.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round(Conversion.Val(txtOS69.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round(Conversion.Val(txtOS69A.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round(Conversion.Val(txtOS69B.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round(Conversion.Val(txtOS69C.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round(Conversion.Val(txtOS69D.Text));
			// OthersGross comes from a text box, while its detail rows come from sprOSSI, and the
			// two are not reconciled here.
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));
			// Follows the same pattern as the sprOSOther grid, except that the list is attached
			// directly to IncOthThanOwnRaceHorse with no wrapper object.
			if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
				checked {
                    int loopTo = sprOSSI_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo; i++)
                    {
                        var OthersGrossDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                        OthersGrossDtls.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
                        OthersGrossDtls.SourceAmount = (long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OthersGrossDtls);
                    }
				}
			}
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));
			if (sprOSPTI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
				checked {
					// The counter here is a local short, so this loop does not change the i used
					// by the two loops above. Both the bound and each step go through
					// Conversions.ToShort.
					for (short i = 0, loopTo1 = Conversions.ToShort(unchecked(sprOSPTI_Sheet1.NonEmptyRowCount - 1)); i <= loopTo1; i = Conversions.ToShort(unchecked(i + 1)))
					{
                        var PTIOthersGrossDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
						PTIOthersGrossDtls.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[i, 0].Value);
						PTIOthersGrossDtls.SourceAmount = (long)Math.Round(Conversion.Val(sprOSPTI_Sheet1.Cells[i, 1].Value));
						ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(PTIOthersGrossDtls);
					}
				}
			}
			// The whole DTAA block, including TotalOSGrossChargblSplRate from txtDTAA, is set only
			// when sprOS2 has rows. With an empty grid, IncChargblSplRateOS is not assigned even
			// if txtDTAA holds an amount.
			if (sprOS2_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate = (long)Math.Round(Conversion.Val(txtDTAA.Text));
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
				checked {
					int loopTo2 = sprOS2_Sheet1.NonEmptyRowCount - 1;
					// j is also declared outside this method and is left at NonEmptyRowCount after
					// the loop.
					for (j = 0; j <= loopTo2; j++)
					{
                        // The grid columns are read as follows: 0 amount, 1 nature of income, 2
                        // country name, 3 country code, 4 article, 5 treaty rate, 6 certificate
                        // flag, 7 item number, 8 rate under the Act, 9 applicable rate.
                        var NRIDTAADtlsSchOSJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
						NRIDTAADtlsSchOSJson.DTAAamt = (long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 0].Value));
						// Only the nature of income is trimmed; country name, code and article are
						// copied exactly as displayed.
						NRIDTAADtlsSchOSJson.NatureOfIncome = sprOS2_Sheet1.Cells[j, 1].Text.Trim();
                        // When a cell's Text is null, the property is left unassigned rather than
                        // set to an empty string; an empty string is copied as is.
                        if (sprOS2_Sheet1.Cells[j, 2].Text != null)
                        {
                            NRIDTAADtlsSchOSJson.countryname = sprOS2_Sheet1.Cells[j, 2].Text;
                        }
                        if (sprOS2_Sheet1.Cells[j, 3].Text != null)
                        {
                            NRIDTAADtlsSchOSJson.CountryCode = sprOS2_Sheet1.Cells[j, 3].Text;
						}
						if (sprOS2_Sheet1.Cells[j, 4].Text != null)
                        {
                            NRIDTAADtlsSchOSJson.DTAAarticle = sprOS2_Sheet1.Cells[j, 4].Text;
						}
						// The rate is rounded to two decimals and then to a whole number, both
						// half to even, so 12.5 becomes 12 and 17.5 becomes 18. Fractional treaty
						// rates are therefore not kept in the long field.
						NRIDTAADtlsSchOSJson.RateAsPerTreaty = (long)Math.Round( Math.Round( Conversion.Val(sprOS2_Sheet1.Cells[j,5].Value),2) );

                        // CompareString with false uses binary comparison and treats null as equal
                        // to "", so both null and empty text take the else branch and store "".
                        // Otherwise only the first character is kept, so "Yes" becomes "Y".
                        if (Operators.CompareString(sprOS2_Sheet1.Cells[j, 6].Text, "", false) != 0)
                            NRIDTAADtlsSchOSJson.TaxRescertifiedFlag = Strings.Left($"{sprOS2_Sheet1.Cells[j,6].Text}", 1);
                        else
                            NRIDTAADtlsSchOSJson.TaxRescertifiedFlag = "";
                        // The branch depends on the cell's Text, but the stored string comes from
                        // its Value, so a cell whose display differs from its value stores the
                        // value.
                        if (Operators.CompareString(sprOS2_Sheet1.Cells[j, 7].Text, "", false) != 0)
                            NRIDTAADtlsSchOSJson.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[j,7].Value);
                        else
                            NRIDTAADtlsSchOSJson.ItemNoincl = "";

                        // Both rates use the same two-step rounding as RateAsPerTreaty, so 9.5
                        // becomes 10 and 10.5 becomes 10.
                        NRIDTAADtlsSchOSJson.RateAsPerITAct = (long)Math.Round( Math.Round( Conversion.Val(sprOS2_Sheet1.Cells[j,8].Value),2) );
                        NRIDTAADtlsSchOSJson.ApplicableRate = (long)Math.Round(	Math.Round( Conversion.Val(sprOS2_Sheet1.Cells[j,9].Value),2) );
                        ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(NRIDTAADtlsSchOSJson);
					}
				}
			}

			// Deductions is always created. TotDeductions is read from txtTotalSec57 rather than
			// summed from the four deduction fields above it.
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(txtExpensesSec57.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(txtDepreciationSec57.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (long)Math.Round(Conversion.Val(txtUsrIntExp57.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (long)Math.Round(Conversion.Val(txtIntExp57.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(txtTotalSec57.Text));
			// The section 58 and 59 amounts here belong to the non race horse part; the race horse
			// part reads its own pair of text boxes further down.
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59.Text));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));
			// TotOthSrcNoRaceHorse sits directly on ScheduleOS, one level above
			// BalanceNoRaceHorse, and each is read from a different text box.
			ITR7.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));
			// The own race horse block is always created, even when all of its boxes are empty, in
			// which case each field is 0.
			ITR7.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncFromOwnHorseJson();
			ITR7.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
			ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));
			ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
			ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));
			ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
			// IncChargeableFrmOthSrc is copied from its text box, not computed from
			// TotOthSrcNoRaceHorse and BalanceOwnRaceHorse.
			ITR7.ScheduleOS.IncChargeableFrmOthSrc = (long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text));
			// The accrual grid is read by fixed position, with no NonEmptyRowCount check. Each
			// category has one row, and columns 1 to 5 fill the five DateRange fields in order;
			// column 0 is not read. Reordering the grid rows would move amounts into the wrong
			// categories.
			ITR7.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncFrmLotteryJson();
			// Each category gets its own new DateRangeTypeOSJson, so no period object is shared
			// between categories.
			ITR7.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
			ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
			ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
			ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
			ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
			ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
			// Row 1 of the accrual grid supplies IncFrmOnGames.
			ITR7.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.IncFrmOnGamesJson();
			ITR7.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
			ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
			ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
			ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
			ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
			ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
			// Row 2 supplies DividendIncUs115BBDA.
			ITR7.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115BBDAJson();
			ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
			ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
			ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
			ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
			ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
			ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));
			// Row 3 supplies DividendIncUs115A1ai.
			ITR7.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115A1aiJson();
			ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
			ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
			ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
			ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
			ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
			ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
			// Row 4 supplies DividendIncUs115A1aA.
			ITR7.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115A1aAJson();
			ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
			ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
			ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
			ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
			ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
			ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));
			// Row 5 supplies DividendIncUs115AC.
			ITR7.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115ACJson();
			ITR7.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
			ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
			ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
			ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
			ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
			ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));
			// Row 6 supplies DividendIncUs115AD1iDiv.
			ITR7.ScheduleOS.DividendIncUs115AD1iDiv = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115AD1iDivJson();
			ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
			ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
			ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
			ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
			ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
			ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));
			// Row 7, the last one read, supplies DividendDTAA, so the grid must have at least
			// eight rows for these fixed indexes.
			ITR7.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DividendDTAAJson();
			ITR7.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
			ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
			ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
			ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
			ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
			// Columns 1 to 5 map to the DateRange fields in the same order for every row, ending
			// with Up16Of3To31Of3 from column 5.
			ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));
		}

		}
		}
