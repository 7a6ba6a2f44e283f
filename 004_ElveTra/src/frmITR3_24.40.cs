/*
 * Copies the "other sources" part of a parsed ITR3 return object into this form's text boxes and
 * spreadsheet grids. Single values go straight into text boxes through Conversions.ToString.
 * Repeating lists are written row by row into their grids, and each grid's RowCount is grown so a
 * spare row stays after the data. After the special-rate grid and the DTAA grid are filled, their
 * change handlers are called directly, so whatever those handlers do runs on the imported rows.
 * The race-horse boxes and each row of the accrual-period grid are written only when the matching
 * section of the object is present; otherwise they keep what they already showed.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using OpenQA.Selenium.Support.Events;
using Newtonsoft.Json;


namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Reads ITR3.ScheduleOS and never assigns to the ref parameter. ScheduleOS,
		/// IncOthThanOwnRaceHorse and later Deductions are dereferenced without a null test, so a
		/// return object lacking any of them throws NullReferenceException partway through, leaving
		/// the boxes filled so far already changed.
		/// </summary>
		private void ImportScheduleOS(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Each assignment replaces the box's whole text, so whatever the user typed before the
            // import is lost for these fields.
            txtOtherGrossIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
            txtDividendsIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
            txtDividendOthThan22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
            txtDividend22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
            txtInterestIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
            txtOSbnksaving.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
            txtOSTermDeposit.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
            txtOSTaxRefund.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
            txtOSPassInc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);

            // Interest breakdown by proviso, copied one field per box with no totalling here.
            txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso);
            txtIntrstSec10XISecondProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso);
            txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso);
            txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso);
            txtOSotherinterest.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);

            txtRentalIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
            txtTot562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
            txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
            txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
            txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
            txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
            txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
            txtFamilyPension.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension);
            txtOSNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS);
            // The 89A country list is optional; when it is null the grid is left exactly as it
            // was.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS))
            {
                // Rows are written from 0 upward, so existing rows are overwritten in place, and
                // rows beyond the imported count are not cleared.
                short i = 0;
                foreach (ITR3_24MainJson.ITRJSon.IncomeNotified89ATypeJson entry in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS)
                {
                    // Adds a row whenever the row about to be written is the last one, so a blank
                    // row always trails the data. Example: RowCount 1, two entries; i=0 gives 0 >=
                    // 0 so RowCount becomes 2, then i=1 gives 1 >= 1 so RowCount becomes 3,
                    // leaving row 2 empty.
                    if (i >= (short)checked(sprOS89A_Sheet1.RowCount - 1))
                        sprOS89A_Sheet1.RowCount += 1;

                    // Column 0 shows the country as returned by clsITRItems.Get89ACountry for the
                    // stored code, not the raw code.
                    sprOS89A_Sheet1.Cells[i, 0].Text = clsITRItems.Get89ACountry(entry.NOT89ACountrycode);
                    sprOS89A_Sheet1.Cells[i, 1].Text = Conversions.ToString(entry.NOT89AAmount);
                    i = (short)checked(i + 1);
                }
            }

            txtOSOthNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS);
            txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS);

            txtBussTrust56xii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
            txtLifeIsur56xiii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii);
            txtOSOthers.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
            
            // Myrow is reused as the row cursor for several grids below, so it is reset before
            // each list that must start at row 0.
            short Myrow = 0;
            // Only OthersInc is null-checked; its OthersIncDtls list is enumerated directly.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc))
            {
                foreach (ITR3_24MainJson.ITRJSon.OthersIncJson.OthersIncDtlsJson entry in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                {
                    // Compares the total entry count, not the current row, with the grid size, so
                    // it keeps adding one row per entry until RowCount exceeds the count. Example:
                    // 3 entries on a 1-row grid grows it to 2, 3 and 4 rows, ending with count+1
                    // rows; on a 10-row grid it adds nothing.
                    if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= (short)checked(sprOSOther_Sheet1.RowCount - 1))
                        sprOSOther_Sheet1.RowCount += 1;

                    // The row-based check guarantees row Myrow exists even when the count-based
                    // check above did not add one.
                    if (Myrow >= (short)checked(sprOSOther_Sheet1.RowCount - 1))
                        sprOSOther_Sheet1.RowCount += 1;

                    sprOSOther_Sheet1.Cells[Myrow, 0].Text = entry.OthNatOfInc;
                    sprOSOther_Sheet1.Cells[Myrow, 1].Text = Conversions.ToString(entry.OthAmount);
                    Myrow = (short)checked(Myrow + 1);
                }
            }
            
            txtOSTotSI.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
            txtWinningFromLotteries.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
            txtWinningonlinegame.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
            txtOSTot115BBE.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
            txtOS68.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
            txtOS69.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
            txtOS69A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
            txtOS69B.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
            txtOS69C.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
            txtOS69D.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
            // Reset so the following lists start from row 0 again.
            Myrow = 0;
            // Both the PF container and its detail list must be present before the loop runs.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls))
            {
                foreach (ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson entry in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
                {
                    // Every entry writes to the same three controls, so after the loop they show
                    // only the last entry's assessment year, income and tax values.
                    cboOSPFAY.Text = entry.AssessmentYear;
                    txtOSPFIncome.Text = Conversions.ToString(entry.IncomeBenefit);
                    txtOSPFTax.Text = Conversions.ToString(entry.TaxBenefit);
                }
            }

            txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);

            // Starts at the grid's count of non-empty rows, so imported entries are appended after
            // rows already holding data rather than overwriting from row 0.
            Myrow = (short)sprOSSI_Sheet1.NonEmptyRowCount;
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
            {
                foreach (ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson entry in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                {
                    // Same count-based growth as the other-income grid: rows are added while the
                    // entry count is at least RowCount minus one.
                    if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= (short)checked(sprOSSI_Sheet1.RowCount - 1))
                        sprOSSI_Sheet1.RowCount += 1;

                    // Clamps the starting row so a negative value from NonEmptyRowCount cannot be
                    // used as a cell index.
                    if (Myrow < 0)
                        Myrow = 0;

                    // Example: 2 filled rows, RowCount 3, one entry; the count check fails (1 <
                    // 2), Myrow 2 >= 2 adds a row to make 4, and the entry lands in row 2.
                    if (Myrow >= (short)checked(sprOSSI_Sheet1.RowCount - 1))
                        sprOSSI_Sheet1.RowCount += 1;

                    // Column 0 is set through Value rather than Text, unlike the amount in column
                    // 1.
                    sprOSSI_Sheet1.Cells[Myrow, 0].Value = entry.SourceDescription;
                    sprOSSI_Sheet1.Cells[Myrow, 1].Text = Conversions.ToString(entry.SourceAmount);
                    Myrow = (short)checked(Myrow + 1);
                }
            }
            // Calls the grid's change handler with null sender and arguments once all rows are in,
            // so the handler must not rely on either argument.
            sprOSSI_Change(null, null);

            txtOS_SI_PassIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);

            Myrow = 0;
            // The DTAA total is shown only when both the pass-through detail list and the
            // special-rate section exist; if either is null the box keeps its previous text.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS))
            {
                txtDTAA.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
            }

            Myrow = 0;
            // Checks the special-rate section and its NRIOsDTAA part, but enumerates
            // NRIDTAADtlsSchOS without a separate null test.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
            {
                foreach (ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson entry in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                {
                    // Only the row-based growth rule applies here, leaving one spare row after the
                    // last entry.
                    if (Myrow >= (short)checked(sprOS2_Sheet1.RowCount - 1))
                        sprOS2_Sheet1.RowCount += 1;

                    sprOS2_Sheet1.Cells[Myrow, 0].Text = Conversions.ToString(entry.DTAAamt);
                    sprOS2_Sheet1.Cells[Myrow, 1].Text = entry.NatureOfIncome;
                    sprOS2_Sheet1.Cells[Myrow, 2].Text = entry.CountryName;
                    sprOS2_Sheet1.Cells[Myrow, 3].Text = entry.CountryCodeExcludingIndia;
                    sprOS2_Sheet1.Cells[Myrow, 4].Text = entry.DTAAarticle;
                    sprOS2_Sheet1.Cells[Myrow, 5].Text = Conversions.ToString(entry.RateAsPerTreaty);
                    // CompareString with binary comparison makes the match case-sensitive: only
                    // "Y" shows "Yes"; "y", any other text and null (treated as an empty string)
                    // all show "No".
                    sprOS2_Sheet1.Cells[Myrow, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(entry.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                    // Column 7 is set through Value, so it keeps the item's own type instead of
                    // converted text.
                    sprOS2_Sheet1.Cells[Myrow, 7].Value = entry.ItemNoincl;
                    sprOS2_Sheet1.Cells[Myrow, 8].Text = Conversions.ToString(entry.RateAsPerITAct);
                    sprOS2_Sheet1.Cells[Myrow, 9].Text = Conversions.ToString(entry.ApplicableRate);
                    Myrow = (short)checked(Myrow + 1);
                }
            }
            // Runs the DTAA grid's change handler on the imported rows, again with null arguments.
            sprOS2_Change(null, null);

            // Deductions is dereferenced without a null check.
            txtExpensesSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
            txtDeductionUs57iia.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia);
            txtDepreciationSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
            txtTotalSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
            txtUsrIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
            txtIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
            txtOSDed58.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
            txtOSDed59.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
            txtIncreliefus89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS);

            // Both the balance before race-horse income and the schedule total are copied from the
            // file as given; no total is computed here.
            txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
            // Conversion.Val turns the total into a Double before display, so text such as "1200"
            // shows as 1200 and text with no leading number shows 0.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleOS.TotOthSrcNoRaceHorse));
            
            // Race-horse income is optional; when it is null these five boxes are not touched.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFromOwnHorse))
            {
                txtReceiptRaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.Receipts);
                txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57);
                txtOSDed58RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                txtOSDed59RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
            }

            // The accrual grid has fixed rows, one per income kind: 0 for 115BBDA dividends
            // through 9 for 115A1aA dividends. Columns 1 to 5 hold the five date-range buckets in
            // calendar order, and column 0 is never written. Each block checks its section for
            // null, but not its DateRange.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115BBDA))
            {
                sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
            }

            // Row 1 holds the lottery income buckets.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFrmLottery))
            {
                sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
            }

            // Rows 2 to 6 follow the same pattern for the remaining dividend and DTAA sections.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115A1ai))
            {
                sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115AC))
            {
                sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115ACA))
            {
                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115AD1i))
            {
                sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3);
            }

            if (!Information.IsNothing(ITR3.ScheduleOS.DividendDTAA))
            {
                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
            }

            // Row 7 holds the accruals for 89A-notified income.
            if (!Information.IsNothing(ITR3.ScheduleOS.NOT89A))
            {
                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
            }
               
            // For rows 8 and 9, column 2 is read from Upto15Of9 rather than from Up16Of6To15Of9 as
            // in rows 0 to 7.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFrmOnGames))
            {
                sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
            }

            // Row 9 is the last fixed row filled by this import.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115A1aA))
            {
                sprOSAccruDtls_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
            }
        }
	}
}
