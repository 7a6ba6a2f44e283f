/*
 * Copies the "other sources" schedule of an already parsed return object into this form's text
 * boxes and spread grids, so the data can be viewed and edited on screen. The method reads
 * ITR3.ScheduleOS in one pass, in this order: general income fields, then list-backed grids (89A
 * countries, other income, special-rate items, DTAA rows), then deductions, then race horse
 * income, and last the accrual grid, where each income category has a fixed row. Grids grow on
 * demand by raising RowCount. Two grid change handlers run after their grids are filled, so
 * whatever they do after a user edit also runs for imported rows.
 */
using System.Linq;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson;
using FarPoint.Win.Spread;
using FarPoint.Win;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only reads from ITR3. The ref is never used to reassign it. ScheduleOS,
        /// IncOthThanOwnRaceHorse and its Deductions are dereferenced without null checks, so they
        /// must be present, or a NullReferenceException ends the import partway through. Every
        /// other nested block is checked before use. Controls and grid cells for a block that is
        /// absent keep whatever they held before, because nothing here clears them.
        /// </summary>
        private void ImportScheduleOS(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // === Income from Other Sources (General) ===
            txtOtherGrossIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
            // The gross dividend and its two parts (other than 22e, and 22e) are copied as
            // separate values. The parts are not summed here to check against the gross.
            txtDividendsIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
            txtDividendOthThan22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
            txtDividend22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
            txtInterestIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
            txtOSbnksaving.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);

            txtOSTermDeposit.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
            txtOSTaxRefund.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
            txtOSPassInc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
            txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso);
            txtIntrstSec10XISecondProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso);
            txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso);
            txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso);
            txtOSotherinterest.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
            txtRentalIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
            // The 562x total is copied as stored. The five component boxes that follow are filled
            // independently, so the total shown is the file's figure, not a recomputed one.
            txtTot562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
            txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
            txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
            txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
            txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
            txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
            txtFamilyPension.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension);
            txtOSNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS);
            // The 89A country grid is filled only when the list exists. Writing starts at row 0,
            // so imported rows overwrite earlier contents, and rows past the imported count are
            // not cleared.
            if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS != null)
            {
                // A short is enough for the row index, since the grid row count is compared
                // against it on every pass.
                short indexOs89A = 0;
                foreach (IncomeNotified89ATypeJson IncOS89A in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS)
                {
                    // Keeps one spare row at the bottom. When the index reaches the last row, a
                    // row is added before writing. Example: RowCount 3, rows 0 and 1 are written
                    // without change, and at index 2 (2 >= 2) RowCount becomes 4, so row 3 stays
                    // empty after row 2 is filled.
                    if (indexOs89A >= sprOS89A_Sheet1.RowCount - 1)
                        sprOS89A_Sheet1.RowCount += 1;
                    // The stored country code is passed through clsITRItems.Get89ACountry before
                    // display, so the cell shows that helper's result rather than the raw code.
                    sprOS89A_Sheet1.Cells[indexOs89A, 0].Text = clsITRItems.Get89ACountry(IncOS89A.NOT89ACountrycode);
                    sprOS89A_Sheet1.Cells[indexOs89A, 1].Text = Conversions.ToString(IncOS89A.NOT89AAmount);
                    indexOs89A = (short)(indexOs89A + 1);
                }
            }
            // These amounts stand alone and are copied as given, with no dependency on the 89A
            // grid above.
            txtOSOthNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS);
            txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS);
            txtBussTrust56xii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
            txtLifeIsur56xiii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii);

            // The other-income total goes to its text box. Its breakdown goes to sprOSOther,
            // starting at row 0.
            txtOSOthers.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
            var indexOSOther = 0;
            // Only OthersInc is tested for null before its OthersIncDtls list is enumerated.
            if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc != null)
            {
                foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.OthersIncJson.OthersIncDtlsJson OtherInc in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                {
                    // Grows the grid based on the list size as well as on the current index, so
                    // one pass can add up to two rows. Example: 3 items and RowCount 2. Pass 1: 3
                    // >= 1 gives 3 rows. Pass 2: 3 >= 2 gives 4. Pass 3: 3 >= 3 gives 5. The index
                    // test never fires, so the grid ends with 5 rows and 3 filled.
                    if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= sprOSOther_Sheet1.RowCount - 1)
                        sprOSOther_Sheet1.RowCount += 1;
                    if (indexOSOther >= sprOSOther_Sheet1.RowCount - 1)
                        sprOSOther_Sheet1.RowCount += 1;
                    // Column 0 receives the nature text as is and column 1 the amount. A null
                    // nature leaves the cell text empty.
                    sprOSOther_Sheet1.Cells[indexOSOther, 0].Text = OtherInc.OthNatOfInc;
                    sprOSOther_Sheet1.Cells[indexOSOther, 1].Text = Conversions.ToString(OtherInc.OthAmount);
                    indexOSOther = (short)(indexOSOther + 1);
                }
            }
            // The special-rate total and its components (lottery, online games, 115BBE, and
            // sections 68 to 69D) are all copied from the file. The form does not derive the total
            // from them in this method.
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

            // Requires both the PF container and its detail list before looping.
            var indexOSPF = 0;
            if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF != null && ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls != null)
            {
                foreach (TaxAccmltdBalRecPFDtlsJson TaxAccumulatedBalRecPF in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
                {
                    // Each PF detail writes to the same three single-value controls, so with
                    // several entries only the last one remains visible.
                    cboOSPFAY.Text = TaxAccumulatedBalRecPF.AssessmentYear;
                    txtOSPFIncome.Text = Conversions.ToString(TaxAccumulatedBalRecPF.IncomeBenefit);
                    txtOSPFTax.Text = Conversions.ToString(TaxAccumulatedBalRecPF.TaxBenefit);
                }
            }

            // === Special Income ===
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
            // Unlike the other grids, special-rate rows are appended after the rows that already
            // hold data, not written from row 0. The starting index is the grid's
            // NonEmptyRowCount.
            indexOSOther = (short)sprOSSI_Sheet1.NonEmptyRowCount;
            if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls != null)
            {
                foreach (OthersGrossDtlsJson OtherGrossDtls in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                {
                    // Same double growth as the other-income grid. A row is added while the list
                    // count is at least RowCount - 1, and again when the index reaches the last
                    // row.
                    if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= sprOSSI_Sheet1.RowCount - 1)
                        sprOSSI_Sheet1.RowCount += 1;
                    // Clamps a negative start index to row 0 before it is used as a cell address.
                    if (indexOSOther < 0)
                        indexOSOther = 0;
                    if (indexOSOther >= sprOSSI_Sheet1.RowCount - 1)
                        sprOSSI_Sheet1.RowCount += 1;
                    // The description is assigned through Value rather than Text, so the cell
                    // receives the object as it is instead of a formatted string.
                    sprOSSI_Sheet1.Cells[indexOSOther, 0].Value = OtherGrossDtls.SourceDescription;
                    sprOSSI_Sheet1.Cells[indexOSOther, 1].Text = Conversions.ToString(OtherGrossDtls.SourceAmount);
                    indexOSOther = (short)(indexOSOther + 1);
                }
            }
            // Calls the grid's change handler directly with null sender and arguments. That
            // handler must not use either argument, because both are null on this path.
            sprOSSI_Change(null, null);
            txtOS_SI_PassIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);


            // The index is reset so the DTAA grid below starts at row 0, independent of where the
            // special-rate grid ended.
            indexOSOther = 0;
            // The DTAA total is shown only when both the pass-through detail list and the
            // special-rate container exist. Only the container's value is read.
            if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls != null && ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS != null)
            {
                txtDTAA.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
            }
            indexOSOther = 0;
            // DTAA rows load only when the special-rate container and its NRIOsDTAA block are both
            // present. The detail list inside is then enumerated directly.
            if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS != null && ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA != null)
            {
                foreach (BriteRex.API21.ITR3U_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson NRIDTAAamt in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                {
                    // Same spare-row rule as the 89A grid: one row is added whenever the index
                    // reaches the last row, leaving an empty row at the end.
                    if (indexOSOther >= sprOS2_Sheet1.RowCount - 1)
                        sprOS2_Sheet1.RowCount += 1;
                    sprOS2_Sheet1.Cells[indexOSOther, 0].Text = Conversions.ToString(NRIDTAAamt.DTAAamt);
                    sprOS2_Sheet1.Cells[indexOSOther, 1].Text = NRIDTAAamt.NatureOfIncome;
                    sprOS2_Sheet1.Cells[indexOSOther, 2].Text = NRIDTAAamt.CountryName;
                    sprOS2_Sheet1.Cells[indexOSOther, 3].Text = NRIDTAAamt.CountryCodeExcludingIndia;
                    sprOS2_Sheet1.Cells[indexOSOther, 4].Text = NRIDTAAamt.DTAAarticle;
                    sprOS2_Sheet1.Cells[indexOSOther, 5].Text = Conversions.ToString(NRIDTAAamt.RateAsPerTreaty);
                    // Only the exact string "Y" shows as "Yes". Any other value, including "y", an
                    // empty string or null, shows as "No".
                    sprOS2_Sheet1.Cells[indexOSOther, 6].Text = Conversions.ToString(NRIDTAAamt.TaxRescertifiedFlag == "Y" ? "Yes" : "No");
                    // The item-number field is set through Value, like the special-rate
                    // description, so the cell gets the raw object.
                    sprOS2_Sheet1.Cells[indexOSOther, 7].Value = NRIDTAAamt.ItemNoincl;
                    sprOS2_Sheet1.Cells[indexOSOther, 8].Text = Conversions.ToString(NRIDTAAamt.RateAsPerITAct);
                    sprOS2_Sheet1.Cells[indexOSOther, 9].Text = Conversions.ToString(NRIDTAAamt.ApplicableRate);
                    indexOSOther = (short)(indexOSOther + 1);
                }
            }
            // Runs the DTAA grid's change logic once after all rows are written, again with null
            // arguments.
            sprOS2_Change(null, null);

            // === Deductions ===
            txtExpensesSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
            // Deductions is dereferenced without a null check, so it must be present in the file.
            txtDeductionUs57iia.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia);
            txtDepreciationSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
            // The deduction total is copied from the file, not recomputed from the expense,
            // 57(iia) and depreciation boxes above.
            txtTotalSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
            txtUsrIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
            txtIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
            txtOSDed58.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
            txtOSDed59.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
            txtIncreliefus89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS);
            // The balance after deductions comes straight from the file. Nothing here subtracts
            // the deductions from gross income.
            txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
            // The total is passed through VB Val before formatting. Val returns a double taken
            // from the leading numeric part of the value's text and gives 0 when there is none. A
            // total of 1500 displays as "1500".
            txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleOS.TotOthSrcNoRaceHorse));

            // === Income From Owned Race Horses ===
            if (ITR3.ScheduleOS.IncFromOwnHorse != null)
            {
                // Race horse fields are filled only when that block exists. Otherwise these five
                // boxes keep their previous text.
                txtReceiptRaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.Receipts);
                txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57);
                txtOSDed58RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                txtOSDed59RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
            }

            // The accrual grid has a fixed row for each category: 0 for 115BBDA dividends, 1 for
            // lottery, 2 for 115A1ai, 3 for 115AC, 4 for 115ACA, 5 for 115AD1i, 6 for DTAA
            // dividends, 7 for 89A, 8 for online games, and 9 for 115A1aA. Columns 1 to 5 hold the
            // five date-range buckets, and column 0 is never written. If a category is absent, its
            // row keeps its old values.
            if (ITR3.ScheduleOS.DividendIncUs115BBDA != null)
            {
                // DateRange is read without its own null check once the category object exists.
                sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
            }
            // Lottery amounts go to row 1, in the same five-column layout.
            if (ITR3.ScheduleOS.IncFrmLottery != null)
            {
                sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
            }
            // Row 2 takes the 115A1ai dividend amounts.
            if (ITR3.ScheduleOS.DividendIncUs115A1ai != null)
            {
                sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
            }
            // Row 3 takes the 115AC dividend amounts.
            if (ITR3.ScheduleOS.DividendIncUs115AC != null)
            {
                sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
            }
            // Row 4 takes the 115ACA dividend amounts.
            if (ITR3.ScheduleOS.DividendIncUs115ACA != null)
            {
                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3);
            }
            // Row 5 takes the 115AD1i dividend amounts.
            if (ITR3.ScheduleOS.DividendIncUs115AD1i != null)
            {
                sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3);
            }
            // Row 6 takes the DTAA dividend amounts.
            if (ITR3.ScheduleOS.DividendDTAA != null)
            {
                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
            }
            // Row 7 takes the 89A accrual amounts.
            if (ITR3.ScheduleOS.NOT89A != null)
            {
                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
            }
            // Row 8 is for online game income.
            if (ITR3.ScheduleOS.IncFrmOnGames != null)
            {
                sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                // Column 2 here reads Upto15Of9, not the Up16Of6To15Of9 field that rows 0 to 7
                // use. Any change to the column mapping has to handle both field names.
                sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
            }
            // Row 9 is for 115A1aA dividends. Like row 8, it fills column 2 from Upto15Of9.
            if (ITR3.ScheduleOS.DividendIncUs115A1aA != null)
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
