/*
 * Copies the other-sources schedule of a deserialized ITR-2 JSON object into this form's controls,
 * field by field, from objJSon.ITR.ITR2.ScheduleOS. Single values go into text boxes through
 * Conversions.ToString. Repeated detail entries are written into spreadsheet grids, which grow one
 * row at a time as needed. After filling two of those grids, the code calls their change handlers
 * directly. This lets whatever those handlers do run against the imported rows. Two short
 * counters, i and SlNo, are each reused by several grid loops, so their resets and starting values
 * decide which grid row each loop writes first.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Fills the controls in place and returns nothing. The JSON object is taken by ref, but
		/// this body only reads from it. Controls whose source branch is null are skipped and keep
		/// whatever they held before the call.
		/// </summary>
		private void ImportScheduleOS(ref ITR2_25MainJson objJSon)
		{
			// Row index for the OthersInc grid and later for the treaty grid. It is set back to
			// zero before the treaty loop so that grid also starts at row 0.
			short i = 0;
			// Scalar amounts are copied as the JSON holds them; no totals are recomputed in this
			// block.
			txtOtherGrossIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
			txtDividendIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
            txtDividendOthThan22e.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
			txtDividend22e.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
			txtDividend22f.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
			txtInterestIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
			txtOSbnksaving.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
			txtOSTermDeposit.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
			txtOSTaxRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
			txtOSPassInc.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
			txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso);
			txtIntrstSec10XISecondProviso.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso);
			txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso);
			txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso);
			txtOSotherinterest.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
			txtRentalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
			txtTot562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
			txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
			txtimmovpropwithoutcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
			txtimmovpropinadeqcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
			txtanyotherpropwithoutcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
			txtanyotherpropinadeqcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
			txtFamilyPension.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension);
			txtOSNotified89A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS);
			// Row index shared by the 89A grid, which starts at row 0, and the OthersGrossDtls
			// grid, which starts after its existing non-empty rows.
			short SlNo;
			// The loop runs only when the 89A list exists. A null list leaves sprOS89A_Sheet1
			// untouched.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS))
			{
				SlNo = 0;
				foreach (var _IncomeNotified89AType_loopVariable in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS)
				{
					var IncomeNotified89AType = _IncomeNotified89AType_loopVariable;
					// One row is added whenever the next write would land on the last row, which
					// keeps a blank trailing row. Example: with RowCount 5, items 0 to 3 fit; item
					// 4 meets 4 >= 4, so RowCount becomes 6 before row 4 is written. Rows beyond
					// the imported count are not cleared.
					if (SlNo >= this.sprOS89A_Sheet1.RowCount - 1)
					{
						this.sprOS89A_Sheet1.RowCount = this.sprOS89A_Sheet1.RowCount + 1;
					}
					// Column 0 shows whatever clsITRItems.Get89ACountry returns for the stored
					// code, not the raw code. Column 1 holds the amount.
					this.sprOS89A_Sheet1.Cells[SlNo, 0].Text = clsITRItems.Get89ACountry(IncomeNotified89AType.NOT89ACountrycode);
                    this.sprOS89A_Sheet1.Cells[SlNo, 1].Text = Conversions.ToString(IncomeNotified89AType.NOT89AAmount);
					// The cast is needed because short plus int gives int in C#, and the counter
					// is declared short.
					SlNo = (short) (SlNo + 1);
				}
			}
			txtOSOthNotified89A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS);
			txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS);
			txtOSOthers.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
			// The loop is guarded only on the OthersInc container. Writing starts at row 0 because
			// i still holds its initial value here.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc))
			{
				foreach (var _OthersIncDtls_loopVariable in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
				{
					var OthersIncDtls = _OthersIncDtls_loopVariable;
					// Same growth rule as the 89A grid: a row is appended when i reaches RowCount
					// - 1, so a blank row stays at the end.
					if (i >= this.sprOSOther_Sheet1.RowCount - 1)
					{
						this.sprOSOther_Sheet1.RowCount = this.sprOSOther_Sheet1.RowCount + 1;
					}
					this.sprOSOther_Sheet1.Cells[i, 0].Text = OthersIncDtls.OthNatOfInc;
                    this.sprOSOther_Sheet1.Cells[i, 1].Text = Conversions.ToString(OthersIncDtls.OthAmount);
					i = (short) (i + 1);
				}
			}
			txtOSTotSI.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
			txtWinningFromLotteries.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
			txtWinningonlinegame.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
			txtOSTot115BBE.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
			txtOS68.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
			txtOS69.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
			txtOS69A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
			txtOS69B.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
			txtOS69C.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
			txtOS69D.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
			i = 0;
            // Both the container and its detail list are checked before iterating.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls))
			{
				foreach (var _TaxAccmltdBalRecPFDtls_loopVariable in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
				{
					var TaxAccmltdBalRecPFDtls = _TaxAccmltdBalRecPFDtls_loopVariable;
					// Every entry writes to the same three text boxes, so with several entries
					// only the last one's year, income and tax remain visible.
					txtOSPFAY.Text = TaxAccmltdBalRecPFDtls.AssessmentYear;
					txtOSPFIncome.Text = Conversions.ToString(TaxAccmltdBalRecPFDtls.IncomeBenefit);
					txtOSPFTax.Text = Conversions.ToString(TaxAccmltdBalRecPFDtls.TaxBenefit);
				}
			}
			txtIncChrgAtSpecialRate.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
            // Starting at NonEmptyRowCount appends the imported rows after rows already holding
            // data, instead of overwriting from the top as the other grids do.
            SlNo = (short) this.sprOSSI_Sheet1.NonEmptyRowCount;
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
			{
				foreach (var _OthersGrossDtls_loopVariable in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
				{
					var OthersGrossDtls = _OthersGrossDtls_loopVariable;
					// If the starting count comes back below zero, writing begins at row 0 so the
					// cell index stays valid.
					if (SlNo < 0)
					{
						SlNo = 0;
					}
					// Same one-row growth check as the other grids, applied to the appended
					// position. Example: 3 non-empty rows in a 4-row sheet means SlNo 3 >= 3, so
					// the sheet grows to 5 before row 3 is written.
					if (SlNo >= this.sprOSSI_Sheet1.RowCount - 1)
					{
						this.sprOSSI_Sheet1.RowCount = this.sprOSSI_Sheet1.RowCount + 1;
					}
                    // The description is stored through Value while the amount goes through Text,
                    // so later readers of column 0 get the object as stored.
                    this.sprOSSI_Sheet1.Cells[SlNo, 0].Value = OthersGrossDtls.SourceDescription;
                    this.sprOSSI_Sheet1.Cells[SlNo, 1].Text = Conversions.ToString(OthersGrossDtls.SourceAmount);
					SlNo = (short) (SlNo + 1);
				}
			}
            // Runs the grid's change handler once all rows are in place. It is passed null for
            // both sender and event arguments, so the handler must not dereference them.
            sprOSSI_Change(null, null);
			txtOS_SI_PassIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
			i = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls))
			{
				txtDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
			}
			i = 0;
            // The treaty detail loop runs only when both the special-rate container and its
            // NRIOsDTAA child exist.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
			{
				foreach (var _NRIDTAADtlsSchOS_loopVariable in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
				{
					var NRIDTAADtlsSchOS = _NRIDTAADtlsSchOS_loopVariable;
					// Same growth rule: a row is appended when i reaches RowCount - 1 before
					// writing.
					if (i >= this.sprOS2_Sheet1.RowCount - 1)
					{
						this.sprOS2_Sheet1.RowCount = this.sprOS2_Sheet1.RowCount + 1;
					}
					// The ten columns are filled in a fixed order: amount, nature, country name,
					// country code, article, treaty rate, certificate flag, item, rate under the
					// Act, applicable rate.
					this.sprOS2_Sheet1.Cells[i, 0].Text = Conversions.ToString(NRIDTAADtlsSchOS.DTAAamt);
					this.sprOS2_Sheet1.Cells[i, 1].Text = NRIDTAADtlsSchOS.NatureOfIncome;
					this.sprOS2_Sheet1.Cells[i, 2].Text = NRIDTAADtlsSchOS.CountryName;
					this.sprOS2_Sheet1.Cells[i, 3].Text = NRIDTAADtlsSchOS.CountryCodeExcludingIndia;
					this.sprOS2_Sheet1.Cells[i, 4].Text = NRIDTAADtlsSchOS.DTAAarticle;
					this.sprOS2_Sheet1.Cells[i, 5].Text = Conversions.ToString(NRIDTAADtlsSchOS.RateAsPerTreaty);
					// CompareString with false performs a binary, case-sensitive comparison. So
					// only an exact "Y" shows "Yes"; "y", any other text, or a missing flag shows
					// "No". IIf returns object, which is why the result is converted back to
					// string.
					this.sprOS2_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(NRIDTAADtlsSchOS.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
					this.sprOS2_Sheet1.Cells[i, 7].Value = NRIDTAADtlsSchOS.ItemNoincl;
					this.sprOS2_Sheet1.Cells[i, 8].Text = Conversions.ToString(NRIDTAADtlsSchOS.RateAsPerITAct);
					this.sprOS2_Sheet1.Cells[i, 9].Text = Conversions.ToString(NRIDTAADtlsSchOS.ApplicableRate);
					i = (short) (i + 1);
				}
			}
            // Called after the treaty grid is fully written, with null arguments, on the same
            // terms as the earlier handler call.
            spros2_Change(null, null);
			// The deductions block is copied as-is. The total at TotDeductions comes from the JSON
			// rather than being summed from the boxes above it.
			txtExpensesSec57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
			txtUsrIntExp57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
			txtIntExp57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
			txtDeductionUs57iia.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia);
			txtDepreciationSec57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
			txtTotalSec57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
			txtOSDed58.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
			txtOSDed59.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
			txtIncreliefus89AOS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS);
			txtIncomeFrmOthSrc.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
			// This is the only value passed through Conversion.Val first. The box therefore gets a
			// number formatted back to text, and input with no leading number becomes 0.
			txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleOS.TotOthSrcNoRaceHorse));
			// The race-horse figures are copied only when that branch exists. Otherwise these five
			// boxes keep their previous text.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse))
			{
				txtReceiptRaceHorse.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.Receipts);
				txtDeductionSec57RaceHorse.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57);
				txtOSDed58RaceHor.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
				txtOSDed59RaceHor.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
				txtBalanceRaceHorseIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
			}
			// The accrual grid has one fixed row per income type and no growth logic. It must
			// already have at least 11 rows and 6 columns. Columns 1 to 5 take the five date-range
			// amounts in order, and column 0 is not written here.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery))
			{
				this.sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
			}
			// Row 1 takes the same five date-range buckets from the IncFrmOnGames branch, skipped
			// when that branch is null.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames))
			{
				this.sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
			}
            // Row 2 is filled from DividendIncUs115BBDA. Each block guards only its own branch, so
            // any mix of present and absent rows is possible.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA))
			{
				this.sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
			}
			// Row 3 is filled from DividendIncUs115A1ai, column for column like the rows above.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai))
			{
				this.sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA))
			{
				this.sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC))
			{
				this.sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
			}
			// Row 6 writes to the same sheet field; the missing this qualifier makes no difference
			// in C#.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA))
			{
				sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6);
				sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of9);
				sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12);
				sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3);
				sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3);
			}
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i))
			{
				this.sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3);
			}
			// Row 8 is filled from DividendDTAA with the same five-column layout.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA))
			{
				this.sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
			}
			// Row 9 is filled from the NOT89A branch. This grid is separate from the 89A country
			// grid filled earlier.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.NOT89A))
			{
				this.sprOSAccruDtls_Sheet1.Cells[9, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[9, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[9, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[9, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[9, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
			}
			// Row 10 is the last fixed row written. A missing branch leaves that row's earlier
			// cell text in place.
			if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii))
			{
				this.sprOSAccruDtls_Sheet1.Cells[10, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6);
				this.sprOSAccruDtls_Sheet1.Cells[10, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of9);
				this.sprOSAccruDtls_Sheet1.Cells[10, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12);
				this.sprOSAccruDtls_Sheet1.Cells[10, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3);
				this.sprOSAccruDtls_Sheet1.Cells[10, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3);
			}
		}
	}
}
