/*
 * Copies the "other sources" income schedule of an ITR3 return from the form's text boxes and
 * grids into the JSON object tree. Every amount goes through Conversion.Val, then Math.Round, then
 * a cast to long; rates are rounded to two decimals instead. Variable-length grids are read from
 * row 0 up to their NonEmptyRowCount. A fixed accrual grid is read cell by cell at rows 0 to 9 and
 * columns 1 to 5. No total is computed here: each total comes from its own text box as it is
 * shown.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_24MainJson;

namespace ElveTra
{

	
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		
		/// <summary>
		/// Takes the return object by reference and replaces its ScheduleOS member with a freshly
		/// built one, so anything stored in ScheduleOS before the call is dropped. Other members of
		/// ITR3 are not touched. Sub-objects are created in the order they are filled, because each
		/// assignment below goes through the parent created just before it.
		/// </summary>
		private void GenerateScheduleOS(ref ITR3JSon ITR3)
		{
			
			
			//schedule OS
			ITR3.ScheduleOS = new ScheduleOSJSon();
			// The branch for income other than from owning race horses holds most of the schedule.
			// It is created before any of its fields are written.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson();
			// Conversion.Val reads leading numeric text and stops at the first character it cannot
			// parse. So "1,250" gives 1, and blank or non-numeric text gives 0. Math.Round with no
			// mode rounds halves to even: "2.5" becomes 2 and "3.5" becomes 4, while "12.6"
			// becomes 13.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(txtDividendsIncome.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(txtDividend22e.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(txtInterestIncome.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(txtOSbnksaving.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(txtOSTermDeposit.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(txtOSTaxRefund.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(txtOSPassInc.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIFirstProviso.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XISecondProviso.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(txtOSotherinterest.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(txtRentalIncome.Text));
			// The section 56(2)(x) total and its four parts on the next lines come from separate
			// boxes. They are not summed against each other here.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(txtTot562x.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = (long)Math.Round(Conversion.Val(txtFamilyPension.Text));
            // This 89A total is read again below to decide whether the per-country list is built.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = (long)Math.Round(Conversion.Val(txtOSNotified89A.Text));


            // The per-country list is created when either the typed total is positive or the grid
            // has rows. A positive total with an empty grid therefore gives an empty list. A zero
            // total with no rows leaves the list unassigned by this method.
            if (Conversion.Val(txtOSNotified89A.Text) > 0 || sprOS89A_Sheet1.NonEmptyRowCount > 0)
			{
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<IncomeNotified89ATypeJson>();
                // i is not declared in this method, so the loop writes to a variable that outlives
                // the call. When the loop ends, i equals NonEmptyRowCount.
                for (i = 0; i <= sprOS89A_Sheet1.NonEmptyRowCount - 1; i++)
				{
					IncomeNotified89ATypeJson IncStrucPF = new IncomeNotified89ATypeJson();
					// Column 0 is expected as "code - name"; only the trimmed part before the
					// first hyphen is kept. For example, "AB - Name" gives "AB". Without a hyphen,
					// NOT89ACountrycode is left unassigned for that row.
					if (sprOS89A_Sheet1.Cells[i, 0].Text.Contains("-"))
					{
						IncStrucPF.NOT89ACountrycode = Strings.Trim(sprOS89A_Sheet1.Cells[i, 0].Text.Split('-')[0]);
					}
					// The amount is taken from the cell's Value rather than its Text. Val then
					// applies the same parsing and rounding as the text boxes.
					IncStrucPF.NOT89AAmount = (long)Math.Round(Conversion.Val((sprOS89A_Sheet1.Cells[i, 1].Value)));
					ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(IncStrucPF);
				}
			}
            // These amounts are written whether or not the 89A list above was built.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = (long)Math.Round(Conversion.Val(txtOSOthNotified89A.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = (long)Math.Round(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii= (long)Math.Round(Conversion.Val(txtBussTrust56xii.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = (long)Math.Round(Conversion.Val(txtLifeIsur56xiii.Text));
			// AnyOtherIncome is set from the text box even when the detail grid below is empty.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(txtOSOthers.Text));
			// Unlike the 89A list, OthersInc and its detail list are created only when the grid
			// has rows; no total is checked. With an empty grid, OthersInc stays unassigned here.
			if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
			{
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new OthersIncJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<OthersIncJson.OthersIncDtlsJson>();
                // The loop bound is converted with Convert.ToInt16, which throws OverflowException
                // if NonEmptyRowCount - 1 exceeds 32767. With zero rows the bound would be -1 and
                // the loop would not run, but the enclosing check already skips that case.
                for (short j = 0, loopTo1 = System.Convert.ToInt16(sprOSOther_Sheet1.NonEmptyRowCount - 1); j <= loopTo1; j++)
				{
					OthersIncJson.OthersIncDtlsJson OtherInAm = new OthersIncJson.OthersIncDtlsJson();
					// The nature text is copied as shown in column 0 without trimming; the amount
					// comes from column 1's Value.
					OtherInAm.OthNatOfInc = sprOSOther_Sheet1.Cells[j, 0].Text;
					OtherInAm.OthAmount = (long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[j, 1].Value));
					ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OtherInAm);
				}
			}
			
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round(Conversion.Val(txtOSTotSI.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (long)Math.Round(Conversion.Val(txtWinningonlinegame.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round(Conversion.Val(txtOSTot115BBE.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round(Conversion.Val(txtOS68.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round(Conversion.Val(txtOS69.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round(Conversion.Val(txtOS69A.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round(Conversion.Val(txtOS69B.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round(Conversion.Val(txtOS69C.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round(Conversion.Val(txtOS69D.Text));
			// The provident fund container is always created, so its two totals below always have
			// a parent. The detail list inside it is optional.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();
			
			// The non-short-circuit & evaluates both comparisons. The negated test is true when at
			// least one of tax or income is nonzero. For example, tax 0 and income 500 add one
			// detail row, while both 0 leave the list unassigned.
			if (!((Conversion.Val(txtOSPFTax.Text) == 0) & (Conversion.Val(txtOSPFIncome.Text) == 0)))
			{
                // At most one detail entry is ever added, built from the single set of PF boxes on
                // the form.
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
				ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson PFIncBenefit = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
				// The assessment year is copied as the combo box shows it, with no parsing.
				PFIncBenefit.AssessmentYear = cboOSPFAY.Text;
				PFIncBenefit.IncomeBenefit = (long)Math.Round(Conversion.Val(txtOSPFIncome.Text));
				PFIncBenefit.TaxBenefit = (long)Math.Round(Conversion.Val(txtOSPFTax.Text));
				ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(PFIncBenefit);
			}
			// The totals are written even when no detail row was added, and they read the same
			// boxes as that row. When a row exists, the totals therefore equal its values.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = (long)Math.Round(Conversion.Val(txtOSPFIncome.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = (long)Math.Round(Conversion.Val(txtOSPFTax.Text));
			// The gross total for special-rate income comes from a text box. Its breakdown comes
			// from the sprOSSI grid below, and the two are not reconciled here.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));
			
			// The breakdown list is created only for a grid with rows, otherwise it stays
			// unassigned. Column 0 is the description and column 1 the amount.
			if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
			{
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                for (short j = 0, loopTo2 = System.Convert.ToInt16(sprOSSI_Sheet1.NonEmptyRowCount - 1); j <= loopTo2; j++)
				{
					ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson Gross = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
					// The description is read from the cell's Value through Conversions.ToString,
					// not from its displayed Text.
					Gross.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[j, 0].Value);
					Gross.SourceAmount = (long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[j, 1].Value));
					ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(Gross);
				}
			}
			
			// The pass-through amount at special rates is independent of the grid above.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));
			
			// The special-rate container is always created so that its DTAA total can be written.
			// Its NRI treaty detail exists only when the sprOS2 grid has rows.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
			
			// The DTAA total is set from the text box even when the grid is empty.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)Math.Round(Conversion.Val(txtDTAA.Text));
			if (sprOS2_Sheet1.NonEmptyRowCount > 0)
			{
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                // sprOS2 columns, in order, are: amount, nature of income, country name, country
                // code, treaty article, treaty rate, certificate flag, item included, Act rate and
                // applicable rate.
                for (short j = 0, loopTo3 = System.Convert.ToInt16(sprOS2_Sheet1.NonEmptyRowCount - 1); j <= loopTo3; j++)
				{
					ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson DTAASchOS = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
					
					// Column 0 is the amount, parsed and rounded like the text boxes. The nature
					// of income in column 1 is trimmed, but the country and article text is copied
					// as is.
					DTAASchOS.DTAAamt = (long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 0].Value));
					DTAASchOS.NatureOfIncome = sprOS2_Sheet1.Cells[j, 1].Text.Trim();
					DTAASchOS.CountryName = sprOS2_Sheet1.Cells[j, 2].Text;
					DTAASchOS.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[j, 3].Text;
					DTAASchOS.DTAAarticle = sprOS2_Sheet1.Cells[j, 4].Text;
					// Rates keep two decimals instead of becoming whole numbers. For example,
					// 10.456 becomes 10.46, and a non-numeric cell gives 0.
					DTAASchOS.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 5].Value), 2);
					// Only the first character of the flag cell is kept, so "Yes" becomes "Y". An
					// empty cell yields an explicit empty string rather than leaving the field
					// unassigned.
					if (sprOS2_Sheet1.Cells[j, 6].Text != "")
					{
						DTAASchOS.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[j, 6].Text, 1);
					}
					else
					{
						DTAASchOS.TaxRescertifiedFlag = "";
					}
					
					// Emptiness is tested on the cell's Text, but the value stored is its Value
					// converted to string. An empty cell again yields an empty string.
					if (sprOS2_Sheet1.Cells[j, 7].Text != "")
					{
						DTAASchOS.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[j, 7].Value);
					}
					else
					{
						DTAASchOS.ItemNoincl = "";
					}
					
					// The Act rate and the applicable rate are rounded to two decimals like the
					// treaty rate.
					DTAASchOS.RateAsPerITAct = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 8].Value), 2);
					DTAASchOS.ApplicableRate = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[j, 9].Value), 2);
					
					ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(DTAASchOS);
				}
			}
			
			// The deductions object is always created. Its total is read from its own box and is
			// not the sum of the items written before it.
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.DeductionsJSon();
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(txtExpensesSec57.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (long)Math.Round(Conversion.Val(txtIntExp57.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (long)Math.Round(Conversion.Val(txtUsrIntExp57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(txtDeductionUs57iia.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(txtDepreciationSec57.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(txtTotalSec57.Text));
            // The section 58 and 59 amounts for non-race-horse income are stored on the income
            // branch, not inside Deductions.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58.Text));
			ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59.Text));
            // The 89A relief, the balance and the schedule total are each copied from their own
            // box; none is derived from the fields above.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = (long)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));
			ITR3.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));
			// The race horse branch mirrors the structure above on a smaller scale: receipts,
			// section 57 deduction, sections 58 and 59 amounts, and a balance. Each value comes
			// from its own text box.
			ITR3.ScheduleOS.IncFromOwnHorse = new ScheduleOSJSon.IncFromOwnHorseJson();
            ITR3.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));
			ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
			ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
			// IncChargeable is the schedule's overall chargeable amount, copied as shown in its
			// text box.
			ITR3.ScheduleOS.IncChargeable = (long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text));
			ITR3.ScheduleOS.DividendIncUs115BBDA = new ScheduleOSJSon.DividendIncUs115BBDAJson();
			ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange = new DateRangeTypeOSJson();
			// The accrual grid is addressed by fixed rows, one per income head, and columns 1 to 5
			// for the five periods; column 0 is never read. Row 0 feeds this dividend head, row 1
			// lottery income, rows 2 to 5 the next four dividend heads, row 6 treaty dividends,
			// row 7 the 89A income, row 8 online games and row 9 the last dividend head. The grid
			// has to have at least ten rows and six columns for these reads.
			ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
			ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
			ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
			ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
			ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
			ITR3.ScheduleOS.IncFrmLottery = new ScheduleOSJSon.IncFrmLotteryJson();
			ITR3.ScheduleOS.IncFrmLottery.DateRange = new DateRangeTypeOSJson();
			// Row 1 fills the lottery head, with the same five period columns as row 0.
			ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
			ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
			ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
			ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
			ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
			ITR3.ScheduleOS.DividendIncUs115A1ai = new ScheduleOSJSon.DividendIncUs115A1aiJson();
			ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange = new DateRangeTypeOSJson();
			ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
			ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
			ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
			ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
			ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));
			ITR3.ScheduleOS.DividendIncUs115AC = new ScheduleOSJSon.DividendIncUs115ACJson();
			ITR3.ScheduleOS.DividendIncUs115AC.DateRange = new DateRangeTypeOSJson();
			ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
			ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
			ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
			ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
			ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
			ITR3.ScheduleOS.DividendIncUs115ACA = new ScheduleOSJSon.DividendIncUs115ACAJson();
			ITR3.ScheduleOS.DividendIncUs115ACA.DateRange = new DateRangeTypeOSJson();
			ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
			ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
			ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
			ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
			ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));
			ITR3.ScheduleOS.DividendIncUs115AD1i = new ScheduleOSJSon.DividendIncUs115AD1iJson();
			ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange = new DateRangeTypeOSJson();
			ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
			ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
			ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
			ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
			ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));
			ITR3.ScheduleOS.DividendDTAA = new ScheduleOSJSon.DividendDTAAJSon();
			ITR3.ScheduleOS.DividendDTAA.DateRange = new DateRangeTypeOSJson();
			ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
			ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
			ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
			ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
			ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));
			ITR3.ScheduleOS.NOT89A = new ScheduleOSJSon.NOT89AJson();
			ITR3.ScheduleOS.NOT89A.DateRange = new DateRangeTypeOSJson();
			// Row 7 fills the 89A accrual head, in the same period layout as the rows above.
			ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
			ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
			ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
			ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
			ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));
			ITR3.ScheduleOS.IncFrmOnGames = new ScheduleOSJSon.IncFrmOnGamesJson();
			// Rows 8 and 9 use DateRangeTypeJson instead of DateRangeTypeOSJson. Their column 2 is
			// therefore stored as Upto15Of9 rather than Up16Of6To15Of9, while columns 1, 3, 4 and
			// 5 map to the same-named periods.
			ITR3.ScheduleOS.IncFrmOnGames.DateRange = new DateRangeTypeJson();
			ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
			ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
			ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
			ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
			ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));
			ITR3.ScheduleOS.DividendIncUs115A1aA = new ScheduleOSJSon.DividendIncUs115A1aAJson();
			// Row 9 is the last row read, in the same layout as row 8. Adding a head means adding
			// a grid row here and a matching property, with no loop to extend.
			ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange = new DateRangeTypeJson();
			ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value));
			ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value));
			ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value));
			ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value));
			ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value));
		}

    }
}
