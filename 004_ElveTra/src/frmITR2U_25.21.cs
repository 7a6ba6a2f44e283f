/*
 * Copies the "other sources" income schedule from an already-parsed return object into this form's
 * text boxes and FarPoint spread sheets. ImportScheduleOS works through
 * objJSon.ITR.ITR2.ScheduleOS in a fixed order. Single values go into text boxes, repeating detail
 * lists become sheet rows, and the sheets grow as rows are needed. Per-period accrual amounts go
 * into fixed rows of sprOSAccruDtls_Sheet1. Once sprOSSI_Sheet1 and sprOS2_Sheet1 are filled,
 * their change handlers are called directly, so whatever those handlers derive from the rows is
 * recomputed from the imported data rather than waiting for a user edit.
 */
using System;
using BriteRex.API21;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using System.Net;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using System.IO.Compression;
using static System.Net.WebRequestMethods;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form

    {
        /// <summary>
        /// Expects IncOthThanOwnRaceHorse, its Deductions and IncChargblSplRateOS, and
        /// IncFromOwnHorse to be present, because they are read without null checks. Only the
        /// detail collections and the accrual sections tested below may be null; a null one simply
        /// leaves its grid or row as it was.
        /// </summary>
        private void ImportScheduleOS(ref ITR2U_25MainJson objJSon)
        {
            // One row counter is shared by several grids. It is set again before each grid is
            // filled, to 0 or to the grid's current non-empty row count, so no grid inherits a
            // position left by an earlier loop.
            short iCtr = 0;

            // Each value is passed through Convert.ToString, so a null reference (or an empty
            // nullable) shows as an empty text box rather than the text "0". Numbers appear in
            // their default culture format.
            txtOtherGrossIncome.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
            txtDividendIncome.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
            txtDividendOthThan22e.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
            txtDividend22e.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
            txtDividend22f.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
            txtInterestIncome.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
            txtOSbnksaving.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
            txtOSTermDeposit.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
            txtOSTaxRefund.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
            txtOSPassInc.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);

            //SEC 10
            txtIntrstSec10XIFirstProviso.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso);
            txtIntrstSec10XISecondProviso.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso);
            txtIntrstSec10XIIFirstProviso.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso);
            txtIntrstSec10XIISecondProviso.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso);

            txtOSotherinterest.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
            txtRentalIncome.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
            txtTot562x.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
            txtOSaggrtvaluewithoutcons562x.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
            txtimmovpropwithoutcons562x.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
            txtimmovpropinadeqcons562x.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
            txtanyotherpropwithoutcons562x.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
            txtanyotherpropinadeqcons562x.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);

            txtFamilyPension.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension);
            txtOSNotified89A.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS);
            // The notified-country list under section 89A is optional. When it is absent,
            // sprOS89A_Sheet1 keeps whatever rows it already had.
            if (objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS != null)
            {
                var count = (short)0;

                foreach (var itm in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS)
                {
                    // Grows the sheet as soon as the counter reaches its last row, so one blank
                    // row always stays below the data. For example, with RowCount 1, item 0 raises
                    // RowCount to 2 and item 1 raises it to 3, leaving row 2 empty.
                    if (count >= sprOS89A_Sheet1.RowCount - 1)
                        sprOS89A_Sheet1.RowCount += 1;

                    var currentRow = count;

                    // The country cell gets the text returned by clsITRItems.Get89ACountry for the
                    // code, not the raw code itself.
                    sprOS89A_Sheet1.Cells[(int)currentRow, 0].Text = clsITRItems.Get89ACountry(itm.NOT89ACountrycode);
                    sprOS89A_Sheet1.Cells[(int)currentRow, 1].Text = Convert.ToString(itm.NOT89AAmount);

                    count = (short)(count + 1);
                }
            }

            txtOSOthNotified89A.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS);
            txtIncomeNotifiedPrYr89AOS.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS);
            txtOSOthers.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);

            // The counter here starts at the 0 it was declared with, because nothing has changed
            // it yet. Rows are written from the top of sprOSOther_Sheet1.
            if (objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc != null)
            {
                foreach (var itm in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                {
                    // Uses the same keep-one-spare-row growth rule as the 89A grid above.
                    if (iCtr >= sprOSOther_Sheet1.RowCount - 1)
                        sprOSOther_Sheet1.RowCount += 1;

                    var currentRow = iCtr;

                    sprOSOther_Sheet1.Cells[(int)currentRow, 0].Text = itm.OthNatOfInc;
                    sprOSOther_Sheet1.Cells[(int)currentRow, 1].Text = Convert.ToString(itm.OthAmount);

                    iCtr = (short)(iCtr + 1);
                }
            }
            txtOSTotSI.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);

            txtWinningFromLotteries.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);

            txtWinningonlinegame.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
            txtOSTot115BBE.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
            txtOS68.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
            txtOS69.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
            txtOS69A.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
            txtOS69B.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
            txtOS69C.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
            txtOS69D.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);

            // Reset before the provident-fund block, although that block writes to text boxes and
            // never uses the counter as a row index.
            iCtr = 0;
            if (objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF != null)
            {
                if (objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls != null)
                {
                    // All iterations write to the same three text boxes, so after the loop only
                    // the last entry's year, income and tax are shown. With two entries, the
                    // second overwrites the first.
                    foreach (var itm in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
                    {
                        txtOSPFAY.Text = itm.AssessmentYear;
                        txtOSPFIncome.Text = Convert.ToString(itm.IncomeBenefit);
                        txtOSPFTax.Text = Convert.ToString(itm.TaxBenefit);
                    }
                }
            }

            txtIncChrgAtSpecialRate.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
            // Starts at the sheet's non-empty row count rather than 0, so imported special-rate
            // rows are appended below rows already present instead of replacing them. For example,
            // with 2 filled rows the first import lands in row 2.
            iCtr = (short)sprOSSI_Sheet1.NonEmptyRowCount;

            if (objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls != null)
            {
                foreach (var itm in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                {
                    // Clamps the start index so the first write never targets a negative row,
                    // whatever the non-empty count returned.
                    if (iCtr < 0)
                        iCtr = 0;

                    // Uses the same growth rule as the other grids, which keeps a spare blank row
                    // under the last appended entry.
                    if (iCtr >= sprOSSI_Sheet1.RowCount - 1)
                        sprOSSI_Sheet1.RowCount += 1;

                    var currentRow = iCtr;

                    // The description is assigned through Value, not Text, so the cell's own type
                    // receives the object as it is. The amount column gets a converted string.
                    sprOSSI_Sheet1.Cells[(int)currentRow, 0].Value = itm.SourceDescription;
                    sprOSSI_Sheet1.Cells[(int)currentRow, 1].Text = Convert.ToString(itm.SourceAmount);

                    iCtr = (short)(iCtr + 1);
                }
            }

            // Calls the grid's change handler by hand with null sender and arguments, so anything
            // it recalculates from the grid reflects the rows just imported. The handler must
            // therefore tolerate null parameters.
            sprOSSI_Change(null, null);
            txtOS_SI_PassIncome.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
            iCtr = 0;
            if (objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls != null)
            {
                // The DTAA total text box is filled only when PTIOthersGrossDtls is present.
                // Otherwise it keeps its previous content.
                txtDTAA.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
            }

            iCtr = 0;
            // The NRI treaty list sits under IncChargblSplRateOS, which is dereferenced here
            // without a check, so that object must exist even when it has no treaty list.
            if (objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA != null)
            {
                // Each treaty entry fills ten columns of sprOS2_Sheet1 in this order: amount,
                // nature of income, country name, country code, article, treaty rate, certificate
                // flag, item number, rate under the Act, and the applicable rate.
                foreach (var itm in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                {
                    // Uses the same spare-row growth rule as the other grids, counting from 0
                    // because the counter was just reset.
                    if (iCtr >= sprOS2_Sheet1.RowCount - 1)
                        sprOS2_Sheet1.RowCount += 1;

                    var currentRow = iCtr;

                    sprOS2_Sheet1.Cells[currentRow, 0].Text = Convert.ToString(itm.DTAAamt);
                    sprOS2_Sheet1.Cells[currentRow, 1].Text = itm.NatureOfIncome;
                    sprOS2_Sheet1.Cells[currentRow, 2].Text = itm.CountryName;
                    sprOS2_Sheet1.Cells[currentRow, 3].Text = itm.CountryCodeExcludingIndia;
                    sprOS2_Sheet1.Cells[currentRow, 4].Text = itm.DTAAarticle;
                    sprOS2_Sheet1.Cells[currentRow, 5].Text = Convert.ToString(itm.RateAsPerTreaty);
                    // CompareString with textCompare false does a binary, case-sensitive
                    // comparison and treats null as an empty string. So "Y" shows "Yes", while
                    // "y", "N" or a null flag all show "No".
                    sprOS2_Sheet1.Cells[currentRow, 6].Text = Convert.ToString((Microsoft.VisualBasic.CompilerServices.Operators.CompareString(itm.TaxRescertifiedFlag, "Y", false) == 0) ? "Yes" : "No");
                    // The item number is set through Value so the cell type in column 7 receives
                    // it directly rather than as formatted text.
                    sprOS2_Sheet1.Cells[currentRow, 7].Value = itm.ItemNoincl;
                    sprOS2_Sheet1.Cells[currentRow, 8].Text = Convert.ToString(itm.RateAsPerITAct);
                    sprOS2_Sheet1.Cells[currentRow, 9].Text = Convert.ToString(itm.ApplicableRate);

                    iCtr = (short)(iCtr + 1);
                }
            }

            // Recalculates from sprOS2_Sheet1 after the treaty rows are loaded, the same way the
            // special-rate grid was refreshed above. Running it before the loop would compute from
            // stale rows.
            spros2_Change(null, null);
            // The section 57 deduction parts and their stored total are copied as they are. The
            // total is not recomputed from the parts here.
            txtExpensesSec57.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
            txtUsrIntExp57.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
            txtIntExp57.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
            txtDeductionUs57iia.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia);
            txtDepreciationSec57.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
            txtTotalSec57.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
            txtOSDed58.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
            txtOSDed59.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
            txtIncreliefus89AOS.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS);
            txtIncomeFrmOthSrc.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
            // Conversion.Val parses the leading numeric part of the value's string form and
            // returns a double, so text such as "1500" gives 1500 and non-numeric text gives 0.
            // The result is then shown in default number format.
            txtOtherIncomeOthSource.Text = Convert.ToString(Microsoft.VisualBasic.Conversion.Val((object)objJSon.ITR.ITR2.ScheduleOS.TotOthSrcNoRaceHorse));
            // The race-horse block is a separate sibling of IncOthThanOwnRaceHorse under
            // ScheduleOS and is read without a null check.
            txtReceiptRaceHorse.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.Receipts);
            txtDeductionSec57RaceHorse.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57);
            txtOSDed58RaceHor.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
            txtOSDed59RaceHor.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
            txtBalanceRaceHorseIncome.Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);

            // The accrual grid has one fixed row per income type, 0 through 10, and columns 1 to 5
            // hold the five date-range buckets in period order. Column 0 is never written here.
            // When a section is null, its row keeps its earlier values.
            if (objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery != null)
            {
                sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
            }

            // Row 1 holds the online-game winnings accruals, using the same five buckets as row 0.
            if (objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames != null)
            {
                sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
            }

            // Row 2 holds the dividend accruals for the 115BBDA section.
            if (objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA != null)
            {
                sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
            }

            // Row 3 holds the dividend accruals for the 115A1ai section.
            if (objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai != null)
            {
                sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
            }

            // Row 4 holds the dividend accruals for the 115A1aA section.
            if (objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA != null)
            {
                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
            }

            // Row 5 holds the dividend accruals for the 115AC section.
            if (objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC != null)
            {
                sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
            }

            // Row 6 holds the dividend accruals for the 115ACA section.
            if (objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA != null)
            {
                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3);
            }

            // Row 7 holds the dividend accruals for the 115AD1i section.
            if (objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i != null)
            {
                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3);
            }

            // Row 8 holds the treaty-rate dividend accruals.
            if (objJSon.ITR.ITR2.ScheduleOS.DividendDTAA != null)
            {
                sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
            }

            // Row 9 holds the section 89A notified income accruals, which are separate from the
            // per-country 89A grid filled earlier.
            if (objJSon.ITR.ITR2.ScheduleOS.NOT89A != null)
            {
                sprOSAccruDtls_Sheet1.Cells[9, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[9, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[9, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[9, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[9, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
            }

            // Row 10 is the last fixed accrual row, for the 115BBDAaiii dividend section. Adding a
            // new accrual type means using another row index, and the sheet must already have that
            // row.
            if (objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii != null)
            {
                sprOSAccruDtls_Sheet1.Cells[10, 1].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[10, 2].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[10, 3].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[10, 4].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[10, 5].Text = Convert.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3);
            }
        }
    }
}
