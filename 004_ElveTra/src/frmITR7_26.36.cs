/*
 * Copies the figures entered on the form for the other-sources schedule into a newly built
 * ScheduleOS object inside the ITR7 JSON model. Single amounts come from text boxes and are stored
 * as whole-number longs. Variable-length detail lists come from four spread grids, each read row
 * by row up to its NonEmptyRowCount. A fifth grid with nine fixed rows supplies the per-period
 * breakdowns at the end. Nothing is summed here: every total is taken as the form already shows it
 * in its text box.
 */
#pragma warning disable 0105
using System;
using System.Collections.Generic;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Microsoft.VisualBasic.Logging;
using BriteRex.API21;
#pragma warning restore 0105

namespace ElveTra;

public partial class frmITR7_26 : System.Windows.Forms.Form
{

	/// <summary>
	/// Replaces ITR7.ScheduleOS outright, so any ScheduleOS set by an earlier call is discarded
	/// rather than merged. Although ITR7 is passed by ref, only its ScheduleOS member is assigned.
	/// The counters i and j are members of the form, not locals. After this method returns they
	/// hold the last row index its loops reached.
	/// </summary>
	private void GenerateScheduleOS(ref ITR7_26MainJson.ITR7Json ITR7)
	{
		ITR7.ScheduleOS = new ITR7_26MainJson.ITR7Json.ScheduleOSJson();
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
		// Conversion.Val reads only the leading numeric part of the text, so "1250abc" gives 1250,
		// "1,250" gives 1 because the comma stops parsing, and text with no leading number gives
		// 0. Math.Round then rounds midpoints to even, so 10.5 gives 10 and 11.5 gives 12. The
		// checked cast to long throws OverflowException for a value outside the long range, which
		// aborts the whole build. Most amounts below go through this same pattern.
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = checked((long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = checked((long)Math.Round(Conversion.Val(txtDividendsIncome.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = checked((long)Math.Round(Conversion.Val(txtDividend22e.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = checked((long)Math.Round(Conversion.Val(txtDividend22f.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = checked((long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = checked((long)Math.Round(Conversion.Val(txtInterestIncome.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = checked((long)Math.Round(Conversion.Val(txtOSbnksaving.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = checked((long)Math.Round(Conversion.Val(txtOSTermDeposit.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = checked((long)Math.Round(Conversion.Val(txtOSTaxRefund.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = checked((long)Math.Round(Conversion.Val(txtOSPassInc.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = checked((long)Math.Round(Conversion.Val(txtOSotherinterest.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = checked((long)Math.Round(Conversion.Val(txtRentalIncome.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = checked((long)Math.Round(Conversion.Val(txtTot562x.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = checked((long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10 = checked((long)Math.Round(Conversion.Val(txtOSIncDisallwnExmpUs10.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = checked((long)Math.Round(Conversion.Val(txtOSOthers.Text)));

		// The OthersInc wrapper and its list are created only when this grid holds data. With an
		// empty grid this method leaves OthersInc with whatever default the new
		// IncOthThanOwnRaceHorseJson gave it.
		if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
		{
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
			var loopTo = sprOSOther_Sheet1.NonEmptyRowCount - 1;
			// Reads rows 0 through NonEmptyRowCount - 1 and appends one entry per row in grid
			// order, taking the description from column 0 and the amount from column 1. For
			// example, a count of 3 reads rows 0, 1 and 2.
			for (i = 0; i <= loopTo; i++)
			{
				var OthersIncDtlsObj = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
				OthersIncDtlsObj.OthNatOfInc = Conversions.ToString(sprOSOther_Sheet1.Cells[i, 0].Value);
				// The amount cell uses the same Val, round and checked-cast chain as the text
				// boxes. A row whose amount has no leading number is still added, with OthAmount
				// 0.
				OthersIncDtlsObj.OthAmount = checked((long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value)));
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OthersIncDtlsObj);
			}
		}

		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = checked((long)Math.Round(Conversion.Val(txtOSTotSI.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = checked((long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = checked((long)Math.Round(Conversion.Val(txtOSTot115BBE.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = checked((long)Math.Round(Conversion.Val(txtOS68.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = checked((long)Math.Round(Conversion.Val(txtOS69.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = checked((long)Math.Round(Conversion.Val(txtOS69A.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = checked((long)Math.Round(Conversion.Val(txtOS69B.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = checked((long)Math.Round(Conversion.Val(txtOS69C.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = checked((long)Math.Round(Conversion.Val(txtOS69D.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = checked((long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text)));
		// Follows the same pattern for sprOSSI: the OthersGrossDtls list exists only when the grid
		// has rows. The loop reuses the form-level i, overwriting the value the previous loop left
		// there.
		if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
		{
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
			var loopTo1 = sprOSSI_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo1; i++)
			{
				var OthersGrossDtlsObj = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
				OthersGrossDtlsObj.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
				OthersGrossDtlsObj.SourceAmount = checked((long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value)));
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OthersGrossDtlsObj);
			}
		}

		// This amount is copied from its text box whether or not the sprOSPTI grid below has any
		// rows.
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = checked((long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text)));
		if (sprOSPTI_Sheet1.NonEmptyRowCount > 0)
		{
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
			// Unlike the other loops, this one uses a local short counter with a short bound.
			// Because the cast is checked, a count above 32768 throws OverflowException here,
			// before any row is read.
			var loopTo2 = checked((short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1));
			for (short n = 0; n <= loopTo2; n++)
			{
				// The variable shares its name with the previous loop's object, but this one is a
				// PTIOthersGrossDtlsJson and goes into PTIOthersGrossDtls.
				var OthersGrossDtlsObj = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
				OthersGrossDtlsObj.SourceDescription = Conversions.ToString(sprOSPTI_Sheet1.Cells[n, 0].Value);
				OthersGrossDtlsObj.SourceAmount = checked((long)Math.Round(Conversion.Val(sprOSPTI_Sheet1.Cells[n, 1].Value)));
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(OthersGrossDtlsObj);
			}
		}

		// The whole IncChargblSplRateOS block is built only when sprOS2 has rows, including
		// TotalOSGrossChargblSplRate from txtDTAA. With an empty grid the txtDTAA value is not
		// copied at all.
		if (sprOS2_Sheet1.NonEmptyRowCount > 0)
		{
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate = checked((long)Math.Round(Conversion.Val(txtDTAA.Text)));
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
			ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
			var loopTo3 = sprOS2_Sheet1.NonEmptyRowCount - 1;
			// Each sprOS2 row maps ten columns in fixed positions: amount, nature, country name,
			// country code, article, treaty rate, flag, item number, Act rate and applicable rate.
			// Inserting or moving a column in the grid shifts every later field.
			for (j = 0; j <= loopTo3; j++)
			{
				var NRIDTAADtlsSchOSObj = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
				NRIDTAADtlsSchOSObj.DTAAamt = checked((long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 0].Value)));
				// Only the nature of income is trimmed. Country name, country code and article are
				// copied from the cell's displayed Text unchanged, including any surrounding
				// spaces.
				NRIDTAADtlsSchOSObj.NatureOfIncome = sprOS2_Sheet1.Cells[j, 1].Text.Trim();
				NRIDTAADtlsSchOSObj.countryname = sprOS2_Sheet1.Cells[j, 2].Text;
				NRIDTAADtlsSchOSObj.CountryCode = sprOS2_Sheet1.Cells[j, 3].Text;
				NRIDTAADtlsSchOSObj.DTAAarticle = sprOS2_Sheet1.Cells[j, 4].Text;
				// The rate is rounded to two decimals and then to a whole number for the long
				// field, so fractional rates do not survive. For example, 17.5 stays 17.5 after
				// the first step and becomes 18 after the second, 12.5 becomes 12 under
				// round-half-to-even, and 7.75 becomes 8.
				NRIDTAADtlsSchOSObj.RateAsPerTreaty = checked((long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 5].Value), 2)));
				// CompareString with false compares in binary mode, so this only tests for empty
				// text. A cell showing just spaces counts as non-empty, and its flag becomes a
				// single space.
				if (Operators.CompareString(sprOS2_Sheet1.Cells[j, 6].Text, "", false) != 0)
				{
					// Keeps only the first character of the displayed text, so a cell showing
					// "Yes" yields "Y".
					NRIDTAADtlsSchOSObj.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[j, 6].Text, 1);
				}
				else
				{
					NRIDTAADtlsSchOSObj.TaxRescertifiedFlag = "";
				}

				// The emptiness test looks at the cell's Text, but the stored string comes from
				// its Value through Conversions.ToString. The two can differ when the cell formats
				// its value for display.
				if (Operators.CompareString(sprOS2_Sheet1.Cells[j, 7].Text, "", false) != 0)
				{
					NRIDTAADtlsSchOSObj.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[j, 7].Value);
				}
				else
				{
					NRIDTAADtlsSchOSObj.ItemNoincl = "";
				}

				// Both rates go through the same two-step rounding as RateAsPerTreaty and end up
				// as whole numbers.
				NRIDTAADtlsSchOSObj.RateAsPerITAct = checked((long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 8].Value), 2)));
				NRIDTAADtlsSchOSObj.ApplicableRate = checked((long)Math.Round(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 9].Value), 2)));
				ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(NRIDTAADtlsSchOSObj);
			}
		}

		// Deductions is always rebuilt. TotDeductions is copied from txtTotalSec57 rather than
		// added up from Expenses, Depreciation, UsrIntExp57 and IntExp57, so it agrees with them
		// only if the form has already totalled them.
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = checked((long)Math.Round(Conversion.Val(txtExpensesSec57.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = checked((long)Math.Round(Conversion.Val(txtDepreciationSec57.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = checked((long)Math.Round(Conversion.Val(txtUsrIntExp57.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = checked((long)Math.Round(Conversion.Val(txtIntExp57.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = checked((long)Math.Round(Conversion.Val(txtTotalSec57.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58.Text)));
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59.Text)));
		// BalanceNoRaceHorse and TotOthSrcNoRaceHorse come from two separate text boxes. One sits
		// inside IncOthThanOwnRaceHorse and the other directly on ScheduleOS, so the form must
		// keep both boxes in step.
		ITR7.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text)));
		ITR7.ScheduleOS.TotOthSrcNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text)));
		// The own-horse block is created unconditionally, so its fields come out as 0 when the
		// matching text boxes are blank or non-numeric.
		ITR7.ScheduleOS.IncFromOwnHorse = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncFromOwnHorseJson();
		ITR7.ScheduleOS.IncFromOwnHorse.Receipts = checked((long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text)));
		ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57 = checked((long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text)));
		ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text)));
		ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text)));
		ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = checked((long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text)));
		ITR7.ScheduleOS.IncChargeableFrmOthSrc = checked((long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text)));
		// From here on, each block pairs one row of sprOSAccruDtls with a new DateRangeTypeOSJson.
		// Row 0 feeds IncFrmLottery, row 1 IncFrmOnGames, and rows 2 to 8 the dividend blocks in
		// the order written. Columns 1 to 5 map to Upto15Of6, Up16Of6To15Of9, Up16Of9To15Of12,
		// Up16Of12To15Of3 and Up16Of3To31Of3, and column 0 is not read. Moving a row or column in
		// that grid therefore sends amounts into a different block or period.
		ITR7.ScheduleOS.IncFrmLottery = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncFrmLotteryJson();
		ITR7.ScheduleOS.IncFrmLottery.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		// Unlike the detail grids, these fixed cells are read without any NonEmptyRowCount check,
		// so each listed cell is read whatever the grid's filled-row count.
		ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)));
		ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)));
		ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)));
		ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)));
		ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)));
		// Row 1 uses the same five-column mapping as row 0, each column going into the matching
		// DateRange property.
		ITR7.ScheduleOS.IncFrmOnGames = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.IncFrmOnGamesJson();
		ITR7.ScheduleOS.IncFrmOnGames.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value)));
		ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)));
		ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)));
		ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value)));
		ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value)));
		// Rows 2 through 8 hold the dividend breakdowns, each copied with the same five-column
		// mapping into its own fresh DateRange object.
		ITR7.ScheduleOS.DividendIncUs115BBDA = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115BBDAJson();
		ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)));
		ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)));
		ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)));
		ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)));
		ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1ai = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115A1aiJson();
		ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1aA = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115A1aAJson();
		ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value)));
		ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value)));
		ITR7.ScheduleOS.DividendIncUs115AC = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115ACJson();
		ITR7.ScheduleOS.DividendIncUs115AC.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value)));
		ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value)));
		ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value)));
		ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value)));
		ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value)));
		ITR7.ScheduleOS.DividendIncUs115AD1iDiv = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115AD1iDivJson();
		ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value)));
		ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value)));
		ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value)));
		ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value)));
		ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value)));
		ITR7.ScheduleOS.DividendDTAA = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DividendDTAAJson();
		ITR7.ScheduleOS.DividendDTAA.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value)));
		ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value)));
		ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value)));
		ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value)));
		ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value)));
		// Row 8 is the last grid row this method reads. A further block would have to take row 9,
		// following the same column mapping.
		ITR7.ScheduleOS.DividendIncUs115BBDAaiii = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DividendIncUs115BBDAaiiiJson();
		ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new ITR7_26MainJson.ITR7Json.ScheduleOSJson.DateRangeTypeOSJson();
		ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value)));
		ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value)));
		ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value)));
		ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value)));
		ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value)));
	}
}
