/*
 * Builds the ScheduleOS section of an ITR2 JSON object from the values entered on this form.
 * GenerateScheduleOS first replaces ITR2.ScheduleOS with a new object, so nothing stored there
 * before survives. It then fills the schedule in this order: single amounts from text boxes,
 * repeating details from grid sheets, deductions, the race-horse block, and finally ten date-range
 * breakdowns read from fixed rows of the accrual grid. Every amount goes through the same
 * conversion (Conversion.Val, then Math.Round, then a checked cast to long), so blank or
 * non-numeric text becomes 0 and out-of-range values throw. Totals and balances are copied from
 * their own boxes rather than computed here, so those boxes must already hold final figures when
 * this runs.
 */
using System;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;

namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		/// <summary>
		/// Takes the model by ref and writes only into ITR2.ScheduleOS; no other member of ITR2 and
		/// no control on the form is changed. Nothing is caught here, so an OverflowException from
		/// any checked cast stops the method part way through and leaves ScheduleOS partly filled.
		/// </summary>
		private void GenerateScheduleOS(ref BriteRex.API21.ITR2_24MainJson.ITRJson.ITR2Json ITR2)
		{
			// Assigning a fresh ScheduleOSJson discards any schedule built by an earlier call, so
			// repeated calls do not pile up list entries.
			ITR2.ScheduleOS = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson();
			// IncOthThanOwnRaceHorse must exist before the long run of assignments below, because
			// all of them write through it.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
			// The pattern used for every amount works like this. Val reads the leading number of
			// the text, skipping spaces and stopping at the first character it cannot parse, so ""
			// or "abc" gives 0 and "1,500" gives 1. Math.Round then rounds half to even, so 2.5
			// becomes 2 and 3.5 becomes 4. The checked cast throws OverflowException for values
			// beyond the range of long.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = checked((long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text)));
			// The gross dividend and its two parts on the next lines come from separate boxes;
			// nothing here checks that the parts add up to the gross.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = checked((long)Math.Round(Conversion.Val(txtDividendsIncome.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = checked((long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = checked((long)Math.Round(Conversion.Val(txtDividend22e.Text)));
			// InterestGross is read as entered, independently of the interest heads that follow;
			// this method does not reconcile them.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = checked((long)Math.Round(Conversion.Val(txtInterestIncome.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = checked((long)Math.Round(Conversion.Val(txtOSbnksaving.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = checked((long)Math.Round(Conversion.Val(txtOSTermDeposit.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = checked((long)Math.Round(Conversion.Val(txtOSTaxRefund.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = checked((long)Math.Round(Conversion.Val(txtOSPassInc.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = checked((long)Math.Round(Conversion.Val(txtIntrstSec10XIFirstProviso.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = checked((long)Math.Round(Conversion.Val(txtIntrstSec10XISecondProviso.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = checked((long)Math.Round(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = checked((long)Math.Round(Conversion.Val(txtIntrstSec10XIISecondProviso.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = checked((long)Math.Round(Conversion.Val(txtOSotherinterest.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = checked((long)Math.Round(Conversion.Val(txtRentalIncome.Text)));
			// Tot562x is likewise taken from its own box rather than summed from the five 562x
			// components on the next lines.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = checked((long)Math.Round(Conversion.Val(txtTot562x.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = checked((long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = checked((long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = checked((long)Math.Round(Conversion.Val(txtFamilyPension.Text)));
			// IncomeNotified89AOS holds the total from the box; the per-country breakdown is built
			// from sprOS89A_Sheet1 only when the following condition is met.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = checked((long)Math.Round(Conversion.Val(txtOSNotified89A.Text)));
			if (Conversion.Val(txtOSNotified89A.Text) > 0 | sprOS89A_Sheet1.NonEmptyRowCount - 1 != 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.IncomeNotified89ATypeJson>();
				// Rows are read from index 0 to NonEmptyRowCount - 1. With a row count of 3, the
				// loop visits rows 0, 1 and 2 and adds three entries.
				int loopTo = sprOS89A_Sheet1.NonEmptyRowCount - 1;
				for (int j = 0; j <= loopTo; j++)
				{
					BriteRex.API21.ITR2_24MainJson.ITRJson.IncomeNotified89ATypeJson iNC = new BriteRex.API21.ITR2_24MainJson.ITRJson.IncomeNotified89ATypeJson();
					// Column 0 holds text such as "AB - Name"; only the part before the first dash
					// is kept and trimmed, giving "AB". When the text has no dash,
					// NOT89ACountrycode is not assigned for that entry.
					if (sprOS89A_Sheet1.Cells[j, 0].Text.Contains("-"))
						iNC.NOT89ACountrycode = Strings.Trim(sprOS89A_Sheet1.Cells[j, 0].Text.Split('-')[0]);
					// Column 1 is read through the cell's Value rather than its displayed Text,
					// then converted the same way as the text boxes.
					iNC.NOT89AAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS89A_Sheet1.Cells[j, 1].Value))));
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(iNC);
				}
			}
			// The other-country and previous-year 89A amounts are single totals with no row
			// detail.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = checked((long)Math.Round(Conversion.Val(txtOSOthNotified89A.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = checked((long)Math.Round(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text)));
			// AnyOtherIncome is the summary figure; the grid below only supplies the itemised
			// rows.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = checked((long)Math.Round(Conversion.Val(txtOSOthers.Text)));
			// OthersInc and its list are created only when the grid has at least one non-empty
			// row; with an empty grid, the property is never assigned on the fresh object.
			if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
				// The row count is narrowed to short with a checked cast, so a count above 32768
				// throws OverflowException instead of wrapping.
				short loopTo1 = checked((short)(sprOSOther_Sheet1.NonEmptyRowCount - 1));
				for (short i = 0; i <= loopTo1; i = checked((short)(i + 1)))
				{
					BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson x2s = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
					// The nature of income is the cell's displayed Text, while the amount in
					// column 1 comes from its Value. A row showing "Gift" and 2500.6 becomes an
					// entry with OthNatOfInc "Gift" and OthAmount 2501.
					x2s.OthNatOfInc = sprOSOther_Sheet1.Cells[i, 0].Text;
					x2s.OthAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSOther_Sheet1.Cells[i, 1].Value))));
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(x2s);
				}
			}
			// IncChargeableSpecialRates comes from txtOSTotSI, a total box, not from summing the
			// special-rate rows read later from sprOSSI_Sheet1.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = checked((long)Math.Round(Conversion.Val(txtOSTotSI.Text)));
			// The lottery and online game winnings here are totals; their split by period is read
			// at the end of the method from rows 0 and 1 of sprOSAccruDtls_Sheet1.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = checked((long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = checked((long)Math.Round(Conversion.Val(txtWinningonlinegame.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = checked((long)Math.Round(Conversion.Val(txtOSTot115BBE.Text)));
			// The 68, 69, 69A to 69D and two 562 receipt amounts are each single values with no
			// itemised rows behind them.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = checked((long)Math.Round(Conversion.Val(txtOS68.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = checked((long)Math.Round(Conversion.Val(txtOS69.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = checked((long)Math.Round(Conversion.Val(txtSec562XII.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = checked((long)Math.Round(Conversion.Val(txtSec562XIII.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = checked((long)Math.Round(Conversion.Val(txtOS69A.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = checked((long)Math.Round(Conversion.Val(txtOS69B.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = checked((long)Math.Round(Conversion.Val(txtOS69C.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = checked((long)Math.Round(Conversion.Val(txtOS69D.Text)));

			// The PF container is always created, even when both PF boxes are zero, so its two
			// totals are always set.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();
			// A detail row is added when either the PF tax or the PF income is non-zero, and a
			// negative entry also counts. With income 5000 and tax 500, one row is added carrying
			// the assessment year text from txtOSPFAY.
			if (Conversion.Val(txtOSPFTax.Text) != 0d | Conversion.Val(txtOSPFIncome.Text) != 0d)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
				BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson x2s = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
				// The assessment year is copied as typed, with no parsing or format check.
				x2s.AssessmentYear = txtOSPFAY.Text;
				x2s.IncomeBenefit = checked((long)Math.Round(Conversion.Val(txtOSPFIncome.Text)));
				x2s.TaxBenefit = checked((long)Math.Round(Conversion.Val(txtOSPFTax.Text)));
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(x2s);
			}
			// The totals are read from the same two boxes as the single detail row, so when a row
			// exists the totals equal it. With both boxes at 0 there is no row and both totals are
			// 0.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = checked((long)Math.Round(Conversion.Val(txtOSPFIncome.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = checked((long)Math.Round(Conversion.Val(txtOSPFTax.Text)));

			// OthersGross is read from txtIncChrgAtSpecialRate, while the rows that itemise it
			// come from sprOSSI_Sheet1; the two are not compared here.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = checked((long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text)));
			if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
				// Same short counter and checked narrowing as the other-income grid, so the same
				// 32768-row limit applies.
				short loopTo2 = checked((short)(sprOSSI_Sheet1.NonEmptyRowCount - 1));
				for (short i = 0; i <= loopTo2; i = checked((short)(i + 1)))
				{
					BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson x2s = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
					// Conversions.ToString turns the raw cell Value into text, unlike the other
					// grids, which read the displayed Text for descriptions.
					x2s.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
					x2s.SourceAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSSI_Sheet1.Cells[i, 1].Value))));
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(x2s);
				}
			}
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = checked((long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text)));
			// The special-rate container is always created and carries the DTAA total from
			// txtDTAA; the per-treaty rows are attached only when sprOS2_Sheet1 has non-empty
			// rows.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = checked((long)Math.Round(Conversion.Val(txtDTAA.Text)));
			if (sprOS2_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
				ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
				short loopTo3 = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
				for (short i = 0; i <= loopTo3; i = checked((short)(i + 1)))
				{
					BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson x2s = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
					// Column layout of sprOS2_Sheet1 as read here: 0 amount, 1 nature of income, 2
					// country name, 3 country code, 4 article, 5 treaty rate, 6
					// TaxRescertifiedFlag, 7 ItemNoincl, 8 Act rate, 9 applicable rate. Moving a
					// column on the grid would shift data into the wrong field.
					x2s.DTAAamt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 0].Value))));
					x2s.NatureOfIncome = sprOS2_Sheet1.Cells[i, 1].Text.Trim();
					// Country name and code are copied from displayed text without trimming,
					// unlike NatureOfIncome above.
					x2s.CountryName = sprOS2_Sheet1.Cells[i, 2].Text;
					x2s.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[i, 3].Text;
					x2s.DTAAarticle = sprOS2_Sheet1.Cells[i, 4].Text;
					// Rates stay as doubles rounded to two decimals instead of being cast to long,
					// so 10.126 becomes 10.13 and 7.5 stays 7.5.
					x2s.RateAsPerTreaty = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 5].Value)), 2);
					// Only the first character of the displayed text is kept, so "Yes" becomes
					// "Y". An empty cell gives an empty string rather than leaving the field
					// unassigned.
					if (Operators.CompareString(sprOS2_Sheet1.Cells[i, 6].Text, "", false) != 0)
					{
						x2s.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[i, 6].Text, 1);
					}
					else
					{
						x2s.TaxRescertifiedFlag = "";
					}

					// The emptiness test uses the displayed Text, but the stored value is the
					// cell's Value converted to string.
					if (Operators.CompareString(sprOS2_Sheet1.Cells[i, 7].Text, "", false) != 0)
					{
						x2s.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[i, 7].Value);
					}
					else
					{
						x2s.ItemNoincl = "";
					}

					// RateAsPerITAct and ApplicableRate use the same two-decimal rounding as
					// RateAsPerTreaty and are not cast to long either.
					x2s.RateAsPerITAct = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 8].Value)), 2);
					x2s.ApplicableRate = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 9].Value)), 2);
					ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(x2s);
				}
			}

			// The deductions object is created unconditionally, so it is present even when every
			// deduction box is blank and all its fields are 0.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = checked((long)Math.Round(Conversion.Val(txtExpensesSec57.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = checked((long)Math.Round(Conversion.Val(txtUsrIntExp57.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = checked((long)Math.Round(Conversion.Val(txtIntExp57.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = checked((long)Math.Round(Conversion.Val(txtDeductionUs57iia.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = checked((long)Math.Round(Conversion.Val(txtDepreciationSec57.Text)));
			// TotDeductions comes from its own box and is not computed here as the sum of the five
			// preceding deduction fields.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = checked((long)Math.Round(Conversion.Val(txtTotalSec57.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59.Text)));
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = checked((long)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text)));
			// BalanceNoRaceHorse and TotOthSrcNoRaceHorse are copied from two different boxes;
			// this method derives neither from the income and deduction figures above.
			ITR2.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text)));
			ITR2.ScheduleOS.TotOthSrcNoRaceHorse = checked((long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text)));

			// The race-horse block is always created. Its balance is taken from
			// txtBalanceRaceHorseIncome as shown rather than computed as receipts less the
			// deductions read alongside it.
			ITR2.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleOSJson.IncFromOwnHorseJson();
			ITR2.ScheduleOS.IncFromOwnHorse.Receipts = checked((long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text)));
			// DeductSec57 here is one figure from a single box, unlike the separate Deductions
			// object filled for the main block.
			ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57 = checked((long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text)));
			ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = checked((long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text)));
			ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = checked((long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text)));
			ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = checked((long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text)));

			// IncChargeable likewise comes straight from txtOtherSourceIncome, with no arithmetic
			// on the amounts gathered above.
			ITR2.ScheduleOS.IncChargeable = checked((long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text)));

			// From here sprOSAccruDtls_Sheet1 is read by fixed position, with no row-count check.
			// Rows 0 to 9 feed, in order, IncFrmLottery, IncFrmOnGames, the six DividendIncUs
			// categories, DividendDTAA and NOT89A, and columns 1 to 5 feed the five date ranges;
			// column 0 is never read. Reordering rows or columns on the grid would file amounts
			// under the wrong category or period.
			ITR2.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value))));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value))));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value))));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value))));
			ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value))));

			// Row 1 feeds IncFrmOnGames with the same five-column layout as row 0.
			ITR2.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 1].Value))));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 2].Value))));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 3].Value))));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 4].Value))));
			ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 5].Value))));

			// Rows 2 to 7 each feed one dividend category. Each block builds its own
			// DateRangeTypeJson and DateRangeJson before filling them, so no two categories share
			// an object.
			ITR2.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 1].Value))));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 2].Value))));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 3].Value))));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 4].Value))));
			ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[2, 5].Value))));

			ITR2.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 1].Value))));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 2].Value))));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 3].Value))));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 4].Value))));
			ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[3, 5].Value))));

			ITR2.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 1].Value))));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 2].Value))));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 3].Value))));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 4].Value))));
			ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[4, 5].Value))));

			ITR2.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 1].Value))));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 2].Value))));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 3].Value))));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 4].Value))));
			ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[5, 5].Value))));

			ITR2.ScheduleOS.DividendIncUs115ACA = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 1].Value))));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 2].Value))));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 3].Value))));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 4].Value))));
			ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[6, 5].Value))));

			ITR2.ScheduleOS.DividendIncUs115AD1i = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 1].Value))));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 2].Value))));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 3].Value))));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 4].Value))));
			ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[7, 5].Value))));

			// Row 8 feeds DividendDTAA, using columns 1 to 5 as before.
			ITR2.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 1].Value))));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 2].Value))));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 3].Value))));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 4].Value))));
			ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[8, 5].Value))));

			// Row 9 is the last row read and feeds NOT89A; any rows below it on the grid are
			// ignored.
			ITR2.ScheduleOS.NOT89A = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
			ITR2.ScheduleOS.NOT89A.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 1].Value))));
			ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 2].Value))));
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 3].Value))));
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 4].Value))));
			// After this last range is set the method returns, and the filled schedule is reached
			// through the ITR2 argument.
			ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[9, 5].Value))));
		}
	}
}
