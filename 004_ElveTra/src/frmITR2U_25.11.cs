/*
 * Copies the "other sources" income schedule of an ITR-2 return from this form's text boxes and
 * grids into the JSON object model. GenerateScheduleOS builds a new ScheduleOS on the passed
 * return, then fills it in several passes. First come the flat amounts of income other than race
 * horses, then the optional detail lists taken from the 89A, other-income, special-rate and DTAA
 * grids. After that it adds the deductions and balances, the race-horse block, and finally eleven
 * date-range accrual blocks read from fixed rows of one grid. Nothing is recalculated here, so
 * every control must already hold its final value before the call.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Reads values from the form and writes them into ITR2; the method never reassigns ITR2
		/// itself. Each numeric box goes through the same steps. Conversion.Val reads the leading
		/// number in the text and returns 0 for empty or non-numeric text; "1,234" gives 1 because
		/// the comma ends the number. Math.Round then uses banker's rounding, so 2.5 becomes 2 and
		/// 3.5 becomes 4, and the result is cast to long.
		/// </summary>
		private void GenerateScheduleOS(ref BriteRex.API21.ITR2U_25MainJson.ITRJson.ITR2Json ITR2)
		{
			// Builds a fresh schedule, so anything set on ITR2.ScheduleOS before this call is
			// discarded rather than merged.
			ITR2.ScheduleOS = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson();

			// All fields up to BalanceNoRaceHorse belong to this sub-object. It must be created
			// before any of those assignments, or they would fail on a missing parent.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(this.txtOtherGrossIncome.Text));
			// The gross dividend and its 22e, 22f and other split are each copied from their own
			// box. Nothing checks that the parts add up to the gross.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(this.txtDividendsIncome.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(this.txtDividendOthThan22e.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(this.txtDividend22e.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = (long)Math.Round(Conversion.Val(this.txtDividend22f.Text));
			// The gross interest and its breakdown by source are likewise copied separately; no
			// total is checked or derived here.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(this.txtInterestIncome.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(this.txtOSbnksaving.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(this.txtOSTermDeposit.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(this.txtOSTaxRefund.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(this.txtOSPassInc.Text));

			// The four proviso interest amounts come straight from their own boxes with the same
			// Val, round and cast steps.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = (long)Math.Round(Conversion.Val(this.txtIntrstSec10XIFirstProviso.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = (long)Math.Round(Conversion.Val(this.txtIntrstSec10XISecondProviso.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = (long)Math.Round(Conversion.Val(this.txtIntrstSec10XIIFirstProviso.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = (long)Math.Round(Conversion.Val(this.txtIntrstSec10XIISecondProviso.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(this.txtOSotherinterest.Text));

			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(this.txtRentalIncome.Text));
			// The total and its five 562x components are taken as entered; Tot562x is not rebuilt
			// from the lines below it.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(this.txtTot562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(this.txtOSaggrtvaluewithoutcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(this.txtimmovpropwithoutcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(this.txtimmovpropinadeqcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(this.txtanyotherpropwithoutcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(this.txtanyotherpropinadeqcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = (long)Math.Round(Conversion.Val(this.txtFamilyPension.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = (long)Math.Round(Conversion.Val(this.txtOSNotified89A.Text));
			// The whole expression is an integer bitwise OR, not a boolean test. The amount test
			// gives 1 or 0, and it is ORed with NonEmptyRowCount - 1. With an amount above zero
			// the list is always built. At zero the row count decides: 0 rows gives -1, so an
			// empty list is built; 1 row gives 0, so the list is skipped; 2 rows gives 1, so both
			// rows are read.
			if ((((Conversion.Val(this.txtOSNotified89A.Text) > Conversion.Val("0")) ? 1 : 0) | (this.sprOS89A_Sheet1.NonEmptyRowCount - 1)) != 0)
			{
				// A new list is created here, so only rows from the current grid are written.
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<BriteRex.API21.ITR2U_25MainJson.ITRJson.IncomeNotified89ATypeJson>();
				// The loop reads rows 0 to NonEmptyRowCount - 1, which means it takes that many
				// rows from the top of the grid. When the count is 0 the bound is -1 and the loop
				// body never runs.
				int loopTo = this.sprOS89A_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo; i++)
				{
					var notOS = new BriteRex.API21.ITR2U_25MainJson.ITRJson.IncomeNotified89ATypeJson();
					// Only text with a dash sets a country code. For a cell reading "AB - Name",
					// splitting on the first dash and trimming gives "AB". A cell with no dash
					// leaves NOT89ACountrycode at whatever the new object holds.
					if (this.sprOS89A_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						// Take first part of String
						notOS.NOT89ACountrycode = Strings.Trim(this.sprOS89A_Sheet1.Cells[i, 0].Text.Split('-')[0]);
					}

					// The amount comes from the cell's Value rather than its Text, so display
					// formatting in the grid does not reach Val.
					notOS.NOT89AAmount = (long)Math.Round(Conversion.Val(this.sprOS89A_Sheet1.Cells[i, 1].Value));
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(notOS);
				}
			}

			// These two 89A amounts come from text boxes and are written whether or not the grid
			// list above was built.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = (long)Math.Round(Conversion.Val(this.txtOSOthNotified89A.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = (long)Math.Round(Conversion.Val(this.txtIncomeNotifiedPrYr89AOS.Text));
			// AnyOtherIncome is copied from its own box. It is not summed from the OthersInc rows
			// that follow.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(this.txtOSOthers.Text));
			// The OthersInc wrapper and its list are created only when the grid has at least one
			// non-empty row. With an empty grid the wrapper stays as the new parent object leaves
			// it.
			if (this.sprOSOther_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
				// Here the loop bound and the index are short. They index the same rows 0 to count
				// - 1 as the int loop above.
				short loopTo1 = (short)(this.sprOSOther_Sheet1.NonEmptyRowCount - 1);
				for (short i = 0; i <= loopTo1; i++)
				{
					var Others = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
					// The nature of income is copied as the raw cell Text, without trimming.
					Others.OthNatOfInc = this.sprOSOther_Sheet1.Cells[i, 0].Text;
					Others.OthAmount = (long)Math.Round(Conversion.Val(this.sprOSOther_Sheet1.Cells[i, 1].Value));
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(Others);
				}
			}

			// IncChargeableSpecialRates comes from txtOSTotSI, while OthersGross further down
			// comes from a different box, txtIncChrgAtSpecialRate.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round(Conversion.Val(this.txtOSTotSI.Text));
			// The lottery, online-game and 115BBE amounts are copied as entered. Their accrual
			// split by date is filled separately from the accrual grid at the end.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round(Conversion.Val(this.txtWinningFromLotteries.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (long)Math.Round(Conversion.Val(this.txtWinningonlinegame.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round(Conversion.Val(this.txtOSTot115BBE.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round(Conversion.Val(this.txtOS68.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round(Conversion.Val(this.txtOS69.Text));
			// Note the control-to-field pairing: the 562xii and 562xiii fields are read from the
			// txtSec562XII and txtSec562XIII boxes.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (long)Math.Round(Conversion.Val(this.txtSec562XII.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = (long)Math.Round(Conversion.Val(this.txtSec562XIII.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round(Conversion.Val(this.txtOS69A.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round(Conversion.Val(this.txtOS69B.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round(Conversion.Val(this.txtOS69C.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round(Conversion.Val(this.txtOS69D.Text));
			// The PF block is always created, so its totals below are always written, even when no
			// detail row is added.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();
			// Single | on bools evaluates both Val calls. A detail entry is added when either the
			// tax or the income amount is non-zero; with both at 0 the detail list is not created.
			if (Conversion.Val(this.txtOSPFTax.Text) != 0d | Conversion.Val(this.txtOSPFIncome.Text) != 0d)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
				var TaxAccmltdBalRecPFDtls = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
				// The assessment year is passed through as raw text, with no parsing or
				// validation.
				TaxAccmltdBalRecPFDtls.AssessmentYear = this.txtOSPFAY.Text;
				// At most one detail row is ever added, and it reads the same two boxes as the
				// totals below. The totals therefore always match that single row.
				TaxAccmltdBalRecPFDtls.IncomeBenefit = (long)Math.Round(Conversion.Val(this.txtOSPFIncome.Text));
				TaxAccmltdBalRecPFDtls.TaxBenefit = (long)Math.Round(Conversion.Val(this.txtOSPFTax.Text));
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(TaxAccmltdBalRecPFDtls);
			}

			// These totals are set on every call. When both boxes are empty they are written as 0.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = (long)Math.Round(Conversion.Val(this.txtOSPFIncome.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = (long)Math.Round(Conversion.Val(this.txtOSPFTax.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(this.txtIncChrgAtSpecialRate.Text));
			// OthersGrossDtls is built only from non-empty rows of the special-rate grid. Column 0
			// holds the description and column 1 the amount.
			if (this.sprOSSI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
				short loopTo2 = (short)(this.sprOSSI_Sheet1.NonEmptyRowCount - 1);
				for (short i = 0; i <= loopTo2; i++)
				{
					var OsSI = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
					// The description comes from the cell Value through Conversions.ToString,
					// unlike OthNatOfInc above, which uses the cell Text.
					OsSI.SourceDescription = Conversions.ToString(this.sprOSSI_Sheet1.Cells[i, 0].Value);
					OsSI.SourceAmount = (long)Math.Round(Conversion.Val(this.sprOSSI_Sheet1.Cells[i, 1].Value));
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OsSI);
				}
			}

			// The pass-through special-rate amount and the DTAA total are written before, and
			// independently of, the DTAA detail rows.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(this.txtOS_SI_PassIncome.Text));
			// The IncChargblSplRateOS wrapper is always created. Its NRIOsDTAA child is created
			// only when the DTAA grid has rows.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)Math.Round(Conversion.Val(this.txtDTAA.Text));
			if (this.sprOS2_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
				// Each DTAA row is read by fixed column position, 0 through 9. Moving a column in
				// the grid would shift values into the wrong fields.
				short loopTo3 = (short)(this.sprOS2_Sheet1.NonEmptyRowCount - 1);
				for (short i = 0; i <= loopTo3; i++)
				{
					var OSD = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
					OSD.DTAAamt = (long)Math.Round(Conversion.Val(this.sprOS2_Sheet1.Cells[i, 0].Value));
					// Only the nature of income is trimmed. The country name, country code and
					// article are copied as their raw cell text.
					OSD.NatureOfIncome = this.sprOS2_Sheet1.Cells[i, 1].Text.Trim();
					OSD.CountryName = this.sprOS2_Sheet1.Cells[i, 2].Text;
					OSD.CountryCodeExcludingIndia = this.sprOS2_Sheet1.Cells[i, 3].Text;
					OSD.DTAAarticle = this.sprOS2_Sheet1.Cells[i, 4].Text;
					// Treaty rates keep their fraction; they are rounded to two places but not
					// cast to long, so 15.678 gives 15.68.
					OSD.RateAsPerTreaty = Math.Round(Conversion.Val(this.sprOS2_Sheet1.Cells[i, 5].Value), 2);
					// CompareString with false does a binary, case-sensitive comparison against
					// "". Any non-empty text keeps only its first character, so "Yes" gives "Y".
					// Empty text gives an empty flag rather than an unset one.
					if (Operators.CompareString(this.sprOS2_Sheet1.Cells[i, 6].Text, "", false) != 0)
					{
						OSD.TaxRescertifiedFlag = Strings.Left(this.sprOS2_Sheet1.Cells[i, 6].Text, 1);
					}
					else
					{
						OSD.TaxRescertifiedFlag = "";
					}

					// When column 7 shows text, the stored Value is converted with
					// Conversions.ToString, so ItemNoincl can differ from what the cell displays.
					// An empty cell gives "".
					if (Operators.CompareString(this.sprOS2_Sheet1.Cells[i, 7].Text, "", false) != 0)
					{
						OSD.ItemNoincl = Conversions.ToString(this.sprOS2_Sheet1.Cells[i, 7].Value);
					}
					else
					{
						OSD.ItemNoincl = "";
					}

					// The IT Act rate and the applicable rate use the same two-decimal rounding as
					// the treaty rate. No rate is compared with or derived from the others.
					OSD.RateAsPerITAct = Math.Round(Conversion.Val(this.sprOS2_Sheet1.Cells[i, 8].Value), 2);
					OSD.ApplicableRate = Math.Round(Conversion.Val(this.sprOS2_Sheet1.Cells[i, 9].Value), 2);
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(OSD);
				}
			}

			// The deductions object is always created, and each part is copied from its own box.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(this.txtExpensesSec57.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (long)Math.Round(Conversion.Val(this.txtUsrIntExp57.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (long)Math.Round(Conversion.Val(this.txtIntExp57.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(this.txtDeductionUs57iia.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(this.txtDepreciationSec57.Text));
			// TotDeductions is read from txtTotalSec57 and not summed from the four parts above,
			// so it is only as current as that box.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(this.txtTotalSec57.Text));
			// The amounts for sections 58 and 59 and the 89A relief are copied as entered; this
			// method neither adds nor subtracts them.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(this.txtOSDed58.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(this.txtOSDed59.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = (long)Math.Round(Conversion.Val(this.txtIncreliefus89AOS.Text));
			// BalanceNoRaceHorse and TotOthSrcNoRaceHorse come from two separate result boxes, and
			// neither is derived here from the amounts above.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(this.txtIncomeFrmOthSrc.Text));
			ITR2.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(this.txtOtherIncomeOthSource.Text));

			// The race-horse block is always created, and its balance is copied from a box rather
			// than computed as receipts minus deductions.
			ITR2.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleOSJson.IncFromOwnHorseJson();
			ITR2.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(this.txtReceiptRaceHorse.Text));
			ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(this.txtDeductionSec57RaceHorse.Text));
			ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(this.txtOSDed58RaceHor.Text));
			ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(this.txtOSDed59RaceHor.Text));
			ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(this.txtBalanceRaceHorseIncome.Text));
			// The schedule's chargeable income is likewise copied from txtOtherSourceIncome, with
			// no sum of the two balances.
			ITR2.ScheduleOS.IncChargeable = (long)Math.Round(Conversion.Val(this.txtOtherSourceIncome.Text));

			// The last eleven blocks each read one fixed row of the accrual grid, rows 0 to 10 in
			// the order written below. Columns 1 to 5 fill the five date-range buckets in order,
			// and column 0 is never read. The grid must therefore have at least 11 rows and 6
			// columns.
			ITR2.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			// Row 0 feeds the lottery accruals. Each cell's Value goes through Val, rounding and a
			// cast to long, so an empty cell gives 0.
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[0, 5].Value));

			// Row 1 feeds the online-game accruals. Reordering the grid rows would silently move
			// amounts into the wrong block.
			ITR2.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[1, 5].Value));

			// Row 2 feeds the 115BBDA dividend accruals, using the same five-column mapping.
			ITR2.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[2, 5].Value));

			// Row 3 feeds the 115A1ai dividend accruals.
			ITR2.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[3, 5].Value));

			// Row 4 feeds the 115A1aA dividend accruals.
			ITR2.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[4, 5].Value));

			// Row 5 feeds the 115AC dividend accruals.
			ITR2.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[5, 5].Value));

			// Row 6 feeds the 115ACA dividend accruals.
			ITR2.ScheduleOS.DividendIncUs115ACA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[6, 5].Value));

			// Row 7 feeds the 115AD1i dividend accruals.
			ITR2.ScheduleOS.DividendIncUs115AD1i = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[7, 5].Value));

			// Row 8 feeds the DTAA dividend accruals. These are read on their own and are not
			// linked to the DTAA detail rows built earlier.
			ITR2.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[8, 5].Value));

			// Row 9 feeds the 89A accruals, separate from the 89A amount and list set near the
			// top.
			ITR2.ScheduleOS.NOT89A = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.NOT89A.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[9, 1].Value));
			ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[9, 2].Value));
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[9, 3].Value));
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[9, 4].Value));
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[9, 5].Value));

			// Row 10 is the last row read. Any grid rows past it are not copied into the schedule.
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new BriteRex.API21.ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[10, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[10, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[10, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[10, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprOSAccruDtls_Sheet1.Cells[10, 5].Value));
		}
	}
}
