/*
 * Fills the Schedule OS section of an ITR2 return object from the values on this form, turning
 * each text box or grid cell into a whole-number amount or a two-decimal rate. The scalar fields
 * and totals are copied straight from text boxes, and no amount is added up here, so the form has
 * to work out its totals before this runs. Each row of a detail grid (notified 89A income, other
 * income, special-rate sources, DTAA income) becomes one list entry. A fixed accrual grid then
 * supplies the five quarterly date-range amounts for each of eleven income heads.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Replaces ITR2.ScheduleOS with a new object on every call, so nothing from an earlier run
		/// survives and any nested part not rebuilt below stays unset. ITR2 must already exist
		/// because its member is set on the first line. The method only reads the form's controls
		/// and writes into ITR2, so it can be called again to rebuild the section from whatever the
		/// form shows at that moment.
		/// </summary>
		private void GenerateScheduleOS(ref BriteRex.API21.ITR2_25MainJson.ITRJson.ITR2Json ITR2)
		{
			// SCHEDULE OS
			ITR2.ScheduleOS = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson();
			
			// This nested object has to be created before any of the assignments below, because
			// every one of them writes through it.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
			// Every amount follows the same path. Conversion.Val reads the leading number in the
			// text, skips leading blanks, stops at the first character it cannot use and gives 0
			// for empty or non-numeric text, so "1,250" becomes 1 and "" becomes 0. Math.Round
			// then rounds half to even (10.5 becomes 10, 11.5 becomes 12) before the cast to long.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)System.Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
			// The dividend figures are copied one by one from their own text boxes. DividendGross
			// is not checked against the split fields that follow it.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)System.Math.Round(Conversion.Val(txtDividendsIncome.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)System.Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)System.Math.Round(Conversion.Val(txtDividend22e.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = (long)System.Math.Round(Conversion.Val(txtDividend22f.Text));
			// InterestGross is read from its own text box and is not summed from the savings,
			// term-deposit, refund, pass-through and other-interest fields below.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)System.Math.Round(Conversion.Val(txtInterestIncome.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)System.Math.Round(Conversion.Val(txtOSbnksaving.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)System.Math.Round(Conversion.Val(txtOSTermDeposit.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)System.Math.Round(Conversion.Val(txtOSTaxRefund.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)System.Math.Round(Conversion.Val(txtOSPassInc.Text));
			
			// These four proviso interest amounts each come from a separate text box and are sent
			// as entered, after the same Val and round-to-long handling.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = (long)System.Math.Round(Conversion.Val(txtIntrstSec10XIFirstProviso.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = (long)System.Math.Round(Conversion.Val(txtIntrstSec10XISecondProviso.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = (long)System.Math.Round(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = (long)System.Math.Round(Conversion.Val(txtIntrstSec10XIISecondProviso.Text));

			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)System.Math.Round(Conversion.Val(txtOSotherinterest.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)System.Math.Round(Conversion.Val(txtRentalIncome.Text));
			
			// Tot562x comes from its own text box and is not derived here from the four property
			// fields under it. If one of those fields changes, the form has to update this total
			// before this method runs.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)System.Math.Round(Conversion.Val(txtTot562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)System.Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)System.Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)System.Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)System.Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)System.Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
			
			// Family pension is sent as the gross figure typed on the form. Nothing is deducted
			// from it here.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = (long)System.Math.Round(Conversion.Val(txtFamilyPension.Text));
			
			// The scalar 89A amount is always set. The per-country breakdown below is built
			// separately, from the sprOS89A grid.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = (long)System.Math.Round(Conversion.Val(txtOSNotified89A.Text));

			if (Conversion.Val(txtOSNotified89A.Text) > 0 || sprOS89A_Sheet1.NonEmptyRowCount - 1 != 0)
			{
				// A new list is created each time this block runs. Rows are added in grid order,
				// one entry per row read.
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.IncomeNotified89ATypeJson>();
				
				// Reads grid rows 0 through NonEmptyRowCount - 1 in order, so only that many
				// leading rows are taken. A count of 0 runs no pass.
				for (int i = 0; i <= sprOS89A_Sheet1.NonEmptyRowCount - 1; i++)
				{
					BriteRex.API21.ITR2_25MainJson.ITRJson.IncomeNotified89ATypeJson eleOS89A = new BriteRex.API21.ITR2_25MainJson.ITRJson.IncomeNotified89ATypeJson();
					// The country code is taken only when the cell text holds a hyphen. "X - Y"
					// gives "X", the text before the first hyphen with blanks trimmed. Text with
					// no hyphen leaves NOT89ACountrycode at whatever the new object starts with.
					if (sprOS89A_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						eleOS89A.NOT89ACountrycode = Strings.Trim(sprOS89A_Sheet1.Cells[i, 0].Text.Split('-')[0]);
					}
					// The amount is read from the cell's Value, not its Text, and goes through Val
					// and rounding. A blank or non-numeric value gives 0.
					eleOS89A.NOT89AAmount = (long)System.Math.Round(Conversion.Val(sprOS89A_Sheet1.Cells[i, 1].Value));
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(eleOS89A);
				}
			}
			
			// These two 89A-related amounts are plain scalars from text boxes, set whether or not
			// the grid list above was built.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = (long)System.Math.Round(Conversion.Val(txtOSOthNotified89A.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = (long)System.Math.Round(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text));

			// AnyOtherIncome is the total from the text box. The per-item breakdown comes from the
			// sprOSOther grid just below.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)System.Math.Round(Conversion.Val(txtOSOthers.Text));

			// OthersInc and its list are created only when the grid has at least one non-empty
			// row. Otherwise OthersInc is left unset.
			if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();

				// Builds one OthersIncDtls entry per row, reading rows 0 through NonEmptyRowCount
				// - 1.
				for (short i = 0; i <= sprOSOther_Sheet1.NonEmptyRowCount - 1; i++)
				{
					BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson eleOthrInc = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
					// The nature-of-income text is copied exactly as the cell shows it, with no
					// trimming.
					eleOthrInc.OthNatOfInc = sprOSOther_Sheet1.Cells[i, 0].Text;
					eleOthrInc.OthAmount = (long)System.Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));

					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(eleOthrInc);
				}
			}

			// The special-rate total is a separate field from OthersGross further down, and each
			// is read from its own text box.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)System.Math.Round(Conversion.Val(txtOSTotSI.Text));

			// The lottery, online-game and 115BBE amounts are entered totals. Only the lottery and
			// online-game figures also get a date-range breakdown, taken from accrual grid rows 0
			// and 1 at the end.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)System.Math.Round(Conversion.Val(txtWinningFromLotteries.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (long)System.Math.Round(Conversion.Val(txtWinningonlinegame.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)System.Math.Round(Conversion.Val(txtOSTot115BBE.Text));
			
			// The sections 68, 69 and 56(2) amounts are each sent exactly as entered, after
			// conversion to whole rupees.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)System.Math.Round(Conversion.Val(txtOS68.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)System.Math.Round(Conversion.Val(txtOS69.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (long)System.Math.Round(Conversion.Val(txtSec562XII.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = (long)System.Math.Round(Conversion.Val(txtSec562XIII.Text));

			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)System.Math.Round(Conversion.Val(txtOS69A.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)System.Math.Round(Conversion.Val(txtOS69B.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)System.Math.Round(Conversion.Val(txtOS69C.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)System.Math.Round(Conversion.Val(txtOS69D.Text));

			// The PF container is always created, so its two totals below can always be set, even
			// when the detail list is not built.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();

			// A detail row is added only when the PF income or the PF tax is nonzero, and then
			// exactly one row is added. With income 5000 and tax 0, one row carries 5000 and 0,
			// and the totals below are also 5000 and 0.
			if (Conversion.Val(txtOSPFTax.Text) != 0 || Conversion.Val(txtOSPFIncome.Text) != 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
				BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson ele = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
				// The assessment year is copied as raw text, without any parsing or format check.
				ele.AssessmentYear = txtOSPFAY.Text;
				ele.IncomeBenefit = (long)System.Math.Round(Conversion.Val(txtOSPFIncome.Text));
				ele.TaxBenefit = (long)System.Math.Round(Conversion.Val(txtOSPFTax.Text));

				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(ele);
			}

			// The totals are read from the same two text boxes as the single detail row. When that
			// row exists, the totals always match it.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = (long)System.Math.Round(Conversion.Val(txtOSPFIncome.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = (long)System.Math.Round(Conversion.Val(txtOSPFTax.Text));
			
			// OthersGross is the amount from the text box. Its source-wise split comes from the
			// sprOSSI grid below and is not checked against it.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)System.Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));

			// The OthersGrossDtls list exists only when the grid has non-empty rows. Otherwise the
			// field stays unset.
			if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();

				for (short i = 0; i <= sprOSSI_Sheet1.NonEmptyRowCount - 1; i++)
				{
					BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson eleOthrGrosDtl = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
					// The description is taken from the cell's Value through Conversions.ToString,
					// not from its displayed Text.
					eleOthrGrosDtl.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
					eleOthrGrosDtl.SourceAmount = (long)System.Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));

					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(eleOthrGrosDtl);
				}
			}
			
			// The pass-through special-rate amount is a single scalar from its text box and is set
			// on every run.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)System.Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));

			// The special-rate container is always created, so the DTAA total can always be set.
			// The NRI detail object inside it is added only when the sprOS2 grid has rows.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();

			// The DTAA total comes from its own text box and is not summed from the grid's DTAAamt
			// column.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)System.Math.Round(Conversion.Val(txtDTAA.Text));

			// NRIOsDTAA and its list are created only when sprOS2 has at least one non-empty row.
			if (sprOS2_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();

				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();

				// Each grid row becomes one DTAA entry, with the columns read by fixed position 0
				// to 9. Reordering the grid's columns would change which field each value lands
				// in.
				for (short i = 0; i <= sprOS2_Sheet1.NonEmptyRowCount - 1; i++)
				{
					BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson eleNRIDTAADtlsSchOS = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
					// Column 0 holds the amount, read from the cell Value and rounded to a whole
					// number. The text columns 1 to 4 follow it.
					eleNRIDTAADtlsSchOS.DTAAamt = (long)System.Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value));
					// Only the nature of income is trimmed. The country name, country code and
					// article text are copied as shown.
					eleNRIDTAADtlsSchOS.NatureOfIncome = sprOS2_Sheet1.Cells[i, 1].Text.Trim();
					eleNRIDTAADtlsSchOS.CountryName = sprOS2_Sheet1.Cells[i, 2].Text;
					eleNRIDTAADtlsSchOS.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[i, 3].Text;
					eleNRIDTAADtlsSchOS.DTAAarticle = sprOS2_Sheet1.Cells[i, 4].Text;

					// The rate keeps two decimals instead of being cast to long. Math.Round(value,
					// 2) rounds half to even at the second decimal.
					eleNRIDTAADtlsSchOS.RateAsPerTreaty = System.Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 5].Value), 2);

					// A binary string comparison with "" checks only whether the cell text is
					// empty.
					if (Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "", false) != 0)
					{
						// Only the first character of the cell text is kept, so "Yes" becomes "Y".
						eleNRIDTAADtlsSchOS.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[i, 6].Text, 1);
					}
					else
					{
						// An empty cell gives an explicit empty string rather than leaving the
						// field unset.
						eleNRIDTAADtlsSchOS.TaxRescertifiedFlag = "";
					}

					// The emptiness test uses the cell's Text, but the value stored comes from the
					// cell's Value.
					if (Operators.CompareString(sprOS2_Sheet1.Cells[i, 7].Text, "", false) != 0)
					{
						eleNRIDTAADtlsSchOS.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[i, 7].Value);
					}
					else
					{
						eleNRIDTAADtlsSchOS.ItemNoincl = "";
					}

					// The Act rate and the applicable rate use the same two-decimal rounding as
					// the treaty rate above.
					eleNRIDTAADtlsSchOS.RateAsPerITAct = System.Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 8].Value), 2);
					eleNRIDTAADtlsSchOS.ApplicableRate = System.Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 9].Value), 2);
					
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(eleNRIDTAADtlsSchOS);
				}
			}
			
			// The deductions object is always created, and each of its fields comes from its own
			// text box.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)System.Math.Round(Conversion.Val(txtExpensesSec57.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (long)System.Math.Round(Conversion.Val(txtUsrIntExp57.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (long)System.Math.Round(Conversion.Val(txtIntExp57.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = (long)System.Math.Round(Conversion.Val(txtDeductionUs57iia.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)System.Math.Round(Conversion.Val(txtDepreciationSec57.Text));
			// TotDeductions is read from the form's total box and is not calculated here from the
			// five fields above it.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)System.Math.Round(Conversion.Val(txtTotalSec57.Text));
			
			// The section 58 and 59 amounts for the non-race-horse part are set here. The
			// race-horse part has its own pair below.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)System.Math.Round(Conversion.Val(txtOSDed58.Text));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)System.Math.Round(Conversion.Val(txtOSDed59.Text));
			
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = (long)System.Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));

			// BalanceNoRaceHorse and TotOthSrcNoRaceHorse come from two different text boxes. This
			// method does not link them.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)System.Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));

			ITR2.ScheduleOS.TotOthSrcNoRaceHorse = (long)System.Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));

			// SCHEDULE OS - income from owning and maintaining race horses
			ITR2.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleOSJson.IncFromOwnHorseJson();
			// The race-horse figures are copied from their own text boxes. The balance is not
			// worked out from receipts less deductions here.
			ITR2.ScheduleOS.IncFromOwnHorse.Receipts = (long)System.Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
			ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)System.Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));
			ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)System.Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
			ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)System.Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));
			
			ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)System.Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
			
			// The chargeable total for the whole schedule is read from a text box and is not
			// summed from the two balances above.
			ITR2.ScheduleOS.IncChargeable = (long)System.Math.Round(Conversion.Val(txtOtherSourceIncome.Text));
			
			// Each date-range head needs both its outer object and its DateRange object created
			// before the five period fields can be set.
			ITR2.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			// The accrual grid is read by fixed cell positions. Each row is one income head, and
			// columns 1 to 5 are the five periods in order, with column 0 not read. Row 0 feeds
			// the lottery income.
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
			
			// Row 1 of the accrual grid feeds the online-games income, using the same five-column
			// layout.
			ITR2.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
			
			// SCHEDULE OS - dividend income by date of accrual
			ITR2.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			// Row 2 feeds this dividend head. Rows 3 to 10 follow the same pattern below, one head
			// per row.
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));
			
			// Row 3 of the accrual grid feeds this dividend head.
			ITR2.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
			
			// Row 4 of the accrual grid feeds this dividend head.
			ITR2.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));
			
			// Row 5 of the accrual grid feeds this dividend head.
			ITR2.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));
			
			// Row 6 of the accrual grid feeds this dividend head.
			ITR2.ScheduleOS.DividendIncUs115ACA = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));

			// New For 2022-23 start
			ITR2.ScheduleOS.DividendIncUs115AD1i = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			// Row 7 of the accrual grid feeds this dividend head. The grid must have at least
			// eleven rows, because rows up to index 10 are read.
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));

			// Row 8 of the accrual grid feeds the DTAA dividend breakdown by period.
			ITR2.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));

			// Row 9 holds the period split for notified 89A income, which is separate from the
			// per-country 89A list built earlier.
			ITR2.ScheduleOS.NOT89A = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.NOT89A.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value));
			ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value));
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value));
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value));
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value));

			// Row 10 is the last row read from the accrual grid. Every head is filled on every
			// call, so a head with no entries still gets five zero amounts.
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 1].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of9 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 2].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 3].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 4].Value));
			ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = (long)System.Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 5].Value));
			// New For 2022-23 end
		}
	}
}
