/*
 * Fills the Schedule OS page of the ITR2 form from an already-parsed return object. Scalar amounts
 * go into text boxes and repeated entries go into spreadsheet grids. Data flows one way only, from
 * objJSon.ITR.ITR2.ScheduleOS into the controls, and nothing is written back to the object. Grids
 * grow on demand so that one blank row stays below the last filled row, and two grid change
 * handlers are called by hand once their grids are loaded. The last block writes fixed rows of an
 * accrual grid, one row per income category, each with five date-range columns.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        /// <summary>
        /// Every value is read through the long ScheduleOS path; objJSon is passed by ref but never
        /// reassigned here. The intermediate objects ScheduleOS, IncOthThanOwnRaceHorse, Deductions
        /// and IncFromOwnHorse are dereferenced without null checks, so the caller must supply a
        /// return whose schedule objects exist. Only the collections and the accrual entries
        /// further down are tested with Information.IsNothing.
        /// </summary>
        private void ImportScheduleOS(ref BriteRex.API21.ITR2_24MainJson objJSon)
        {
            // i is the row cursor for the other-income, special-rate and DTAA grids in turn, and
            // it is reset or re-seeded before each one; j serves only the section 89A grid. Both
            // are short, so a grid index can't exceed 32767.
            short i = 0;
            short j = 0;

            #region Schedule OS

            // Each Conversions.ToString call turns the stored field into the text shown in the
            // box. Boxes are overwritten, not added to, so a repeated import replaces earlier
            // values.
            txtOtherGrossIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);

            txtDividendIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
            txtDividendOthThan22e.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
            txtDividend22e.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);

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
            
            // The five 56(2)(x) component boxes are filled after the Tot562x box; the total is
            // copied as stored, not summed from these components.
            txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
            txtimmovpropwithoutcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
            txtimmovpropinadeqcons562x.Text =Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
            txtanyotherpropwithoutcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
            txtanyotherpropinadeqcons562x.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
            

            txtFamilyPension.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension);
            txtOSNotified89A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS);
            {
                // The 89A list is optional; when it is absent, the grid keeps whatever rows it
                // already had.
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS))
                {
                    j = 0;
                    foreach (var obj89A in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS)
                    {
                        // A row is added once the cursor reaches the last row, so the grid always
                        // ends with one empty row. Example: with RowCount 3, j = 0 and 1 are
                        // written directly; at j = 2 the test 2 >= 2 adds a row (RowCount 4), row
                        // 2 is filled and row 3 stays blank.
                        if (j >= sprOS89A_Sheet1.RowCount - 1)
                        {
                            var sheetView = sprOS89A_Sheet1;
                            // checked makes an overflowing row count throw OverflowException
                            // instead of wrapping to a negative size.
                            sheetView.RowCount = checked(sheetView.RowCount + 1);
                        }

                        // Column 0 receives the text returned by clsITRItems.Get89ACountry for the
                        // stored country code, not the code itself; column 1 receives the amount.
                        sprOS89A_Sheet1.Cells[j, 0].Text = clsITRItems.Get89ACountry(obj89A.NOT89ACountrycode);
                        sprOS89A_Sheet1.Cells[j, 1].Text = Conversions.ToString(obj89A.NOT89AAmount);

                        j++;
                    }
                }
            }

            // The other-89A and prior-year-89A amounts are plain boxes, separate from the country
            // grid filled just above.
            txtOSOthNotified89A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS);
            txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS);

            txtOSOthers.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
            // Only the OthersInc wrapper is tested here and its OthersIncDtls list is enumerated
            // directly, so a return that carries the wrapper must also carry the list.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc))
            {
                foreach (var objinc in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                {
                    // This uses the same grow-by-one rule as the 89A grid. i is still 0 at this
                    // point because nothing before this loop changes it.
                    if (i >= sprOSOther_Sheet1.RowCount - 1)
                    {
                        var sheetView = sprOSOther_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    sprOSOther_Sheet1.Cells[i, 0].Text = objinc.OthNatOfInc;
                    sprOSOther_Sheet1.Cells[i, 1].Text = Conversions.ToString(objinc.OthAmount);
                    i++;
                }

            }
            // The special-rate total is copied into its box as stored; the detail grid for it is
            // loaded further down.
            txtOSTotSI.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);


            txtWinningFromLotteries.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
            txtWinningFromLotteries.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
            txtOSTot115BBE.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);

            // The amounts under sections 68, 69, 69A, 69B, 69C and 69D are copied one per box with
            // no checks or totals.
            txtOS68.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
            txtOS69.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
            txtOS69A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
            txtOS69B.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
            txtOS69C.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
            txtOS69D.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);

            i = 0;
            // Both the wrapper and its detail list are checked before looping. Every entry writes
            // to the same three text boxes, so after the loop they show the last entry's
            // assessment year, income and tax. An empty list leaves the boxes unchanged.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls))
            {
                foreach (var objBR in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
                {
                    txtOSPFAY.Text = objBR.AssessmentYear;
                    txtOSPFIncome.Text = Conversions.ToString(objBR.IncomeBenefit);
                    txtOSPFTax.Text = Conversions.ToString(objBR.TaxBenefit);
                }
            }
            // OthersGross goes into the special-rate income box before the OthersGrossDtls rows
            // are added to sprOSSI below.
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);

            // Unlike the other grids, this one starts at the count of non-empty rows. Imported
            // special-rate sources are therefore appended after rows already present rather than
            // overwriting from row 0. Example: with two rows already filled, the first imported
            // source lands in row 2. The checked cast throws if that count exceeds the short
            // range.
            i = checked((short)sprOSSI_Sheet1.NonEmptyRowCount);
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
            {
                foreach (var objSP in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                {
                    // Stops a negative starting row from being used as a cell index. Once i is
                    // raised to 0, the increments keep it non-negative.
                    if (i < 0)
                    {
                        i = 0;
                    }
                    if (i >= sprOSSI_Sheet1.RowCount - 1)
                    {
                        var sheetView = sprOSSI_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }
                    // The description is set through the cell's Value, while the amount is set
                    // through Text as a converted string.
                    sprOSSI_Sheet1.Cells[i, 0].Value = objSP.SourceDescription;
                    sprOSSI_Sheet1.Cells[i, 1].Text = Conversions.ToString(objSP.SourceAmount);
                    i++;
                }
            }
            // Called directly with null sender and event arguments after all special-rate rows are
            // written. The handler therefore runs once on the imported data and must accept null
            // arguments.
            sprOSSI_Change(null, null);
            txtOS_SI_PassIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
            i = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls))
            {
                txtDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
            }
            i = 0;
            // The DTAA grid is filled from row 0 with the same grow-by-one rule, using ten columns
            // per treaty entry, from the DTAA amount through the applicable rate.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
            {
                foreach (var objIT in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                {
                    if (i >= sprOS2_Sheet1.RowCount - 1)
                    {
                        var sheetView = sprOS2_Sheet1;
                        sheetView.RowCount = checked(sheetView.RowCount + 1);
                    }

                    sprOS2_Sheet1.Cells[i, 0].Text = Conversions.ToString(objIT.DTAAamt);
                    sprOS2_Sheet1.Cells[i, 1].Text = objIT.NatureOfIncome;
                    sprOS2_Sheet1.Cells[i, 2].Text = objIT.CountryName;
                    sprOS2_Sheet1.Cells[i, 3].Text = objIT.CountryCodeExcludingIndia;
                    sprOS2_Sheet1.Cells[i, 4].Text = objIT.DTAAarticle;
                    sprOS2_Sheet1.Cells[i, 5].Text = Conversions.ToString(objIT.RateAsPerTreaty);
                    // The flag is compared with "Y" using binary, case-sensitive comparison (the
                    // false argument), so only an exact "Y" shows Yes; "y" or any other text shows
                    // No. IIf returns object, hence the outer Conversions.ToString.
                    sprOS2_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objIT.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                    // ItemNoincl goes in through the cell's Value rather than Text, as with the
                    // special-rate descriptions.
                    sprOS2_Sheet1.Cells[i, 7].Value = objIT.ItemNoincl;
                    sprOS2_Sheet1.Cells[i, 8].Text = Conversions.ToString(objIT.RateAsPerITAct);
                    sprOS2_Sheet1.Cells[i, 9].Text = Conversions.ToString(objIT.ApplicableRate);
                    i++;
                }
            }
            // Like sprOSSI_Change above, this handler is invoked by hand with nulls once the DTAA
            // rows are loaded, so it sees the complete imported set.
            spros2_Change(null, null);
            // The section 57 deduction boxes, including TotDeductions, are copied as stored; no
            // sum is recomputed from the individual deductions here.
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
            // This total passes through Conversion.Val before display, so the box shows the Double
            // parsed from the leading numeric part of the value rather than the value's own text
            // form.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val((object)objJSon.ITR.ITR2.ScheduleOS.TotOthSrcNoRaceHorse));

            // The race-horse figures come from IncFromOwnHorse, a sibling of
            // IncOthThanOwnRaceHorse, and are read without a null check on it.
            txtReceiptRaceHorse.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.Receipts);
            txtDeductionSec57RaceHorse.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57);
            txtOSDed58RaceHor.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
            txtOSDed59RaceHor.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);

            // The accrual grid uses fixed rows that are never added here, so it must already have
            // at least ten rows: 0 IncFrmLottery, 1 IncFrmOnGames, 2 to 7 the DividendIncUs
            // entries in the order below, 8 DividendDTAA and 9 NOT89A. Columns 1 to 5 take the
            // five DateRange buckets in order, and column 0 is not written. A missing category
            // leaves its row as it was.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery))
            {
                sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
            }
            // Row 1 follows the same column layout as row 0, taken from the IncFrmOnGames entry.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames))
            {
                sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
            }
            // Rows 2 to 7 hold the six dividend categories, each guarded by its own IsNothing
            // test, so any subset may be present.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA))
            {
                sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
            }
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai))
            {
                sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
            }
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA))
            {
                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
            }
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC))
            {
                sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
            }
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
                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3);
            }
            // Row 8 takes the DividendDTAA buckets in the same five-column order.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA))
            {
                sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
            }
            // Row 9, the last fixed row, is filled from NOT89A in the same way and is left
            // untouched when that entry is missing.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.NOT89A))
            {
                sprOSAccruDtls_Sheet1.Cells[9, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[9, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[9, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[9, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[9, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
            }

            #endregion
        }
    }
}
