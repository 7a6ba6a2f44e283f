/*
 * Loads the "other sources" income section of a deserialized ITR3 return into the form's controls.
 * One method reads the ITR3 object and writes scalar amounts into text boxes, and writes list data
 * into several FarPoint sheets, growing each sheet one row at a time. A single short counter, row,
 * is reset before each sheet it fills. After the special-rate source sheet and the DTAA sheet are
 * filled, their change handlers are called directly, so those calls must stay after the loops that
 * fill them. Eleven optional categories then fill fixed rows of the accrual grid, one row each.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// Reads the ITR3 object but never reassigns it, so passing it by ref has no effect on the
        /// caller's reference. ScheduleOS, IncOthThanOwnRaceHorse and Deductions are dereferenced
        /// without null checks, so they must be present. Controls whose source is skipped keep
        /// whatever text they already had.
        /// </summary>
        private void ImportScheduleOS(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Each scalar amount is turned into text by Conversions.ToString and written straight
            // to its text box, with no rounding or validation.
            txtOtherGrossIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
            txtDividendsIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
            txtDividendOthThan22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
            txtDividend22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
            txtDividend22f.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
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
            txtTot562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
            txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
            txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
            txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
            txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
            txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
            txtFamilyPension.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension);
            txtOSNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS);
            // The notified-income list is optional. When it is null the 89A sheet is left
            // untouched, including any rows from an earlier load.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS))
            {
                // Short counter, and every increment is checked, so a list longer than 32767
                // entries raises an OverflowException instead of wrapping to a negative row.
                short notifiedRow = 0;
                var enumerator = ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.GetEnumerator();
                try
                {
                    while (enumerator.MoveNext())
                    {

                        BriteRex.API21.ITR3_26MainJson.ITRJSon.IncomeNotified89ATypeJson notifiedIncome = enumerator.Current;
                        // Keeps one spare row below the last filled row. With RowCount 1, row 0
                        // meets 0 >= 0, so the sheet grows to 2. Row 1 then meets 1 >= 1 and the
                        // sheet grows to 3, leaving the next empty line ready.
                        if (notifiedRow >= checked(sprOS89A_Sheet1.RowCount - 1))
                        {
                            sprOS89A_Sheet1.RowCount += 1;
                        }

                        // The country column receives whatever clsITRItems.Get89ACountry returns
                        // for the code, not the raw code. The amount goes in column 1.
                        this.sprOS89A_Sheet1.Cells[notifiedRow, 0].Text = clsITRItems.Get89ACountry(notifiedIncome.NOT89ACountrycode);
                        this.sprOS89A_Sheet1.Cells[notifiedRow, 1].Text = Conversions.ToString(notifiedIncome.NOT89AAmount);
                        notifiedRow = checked((short)(notifiedRow + 1));
                    }
                }
                finally
                {
                    // Disposing in finally releases the enumerator even when a cell write or the
                    // checked arithmetic throws partway through the list.
                    enumerator.Dispose();
                }
            }

            txtOSOthNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS);
            txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS);
            txtBussTrust56xii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
            txtLifeIsur56xiii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii);
            txtOSOthers.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
            // The same counter is reused for the other-income, source and DTAA sheets. It is reset
            // or reseeded before each of them, because the sheets do not share row positions.
            short row = 0;
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc))
            {
                // Only OthersInc is tested for null here. OthersIncDtls itself is enumerated
                // directly.
                var enumerator = ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.GetEnumerator();
                try
                {
                    while (enumerator.MoveNext())
                    {

                        BriteRex.API21.ITR3_26MainJson.ITRJSon.OthersIncJson.OthersIncDtlsJson otherIncome = enumerator.Current;
                        // This test uses the list's total count, not the current row, and runs on
                        // every pass. With 3 items and RowCount 2, each pass adds a row: 2 becomes
                        // 3, then 4, then 5. The sheet ends with 5 rows, of which rows 0 to 2 are
                        // filled.
                        if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= checked(sprOSOther_Sheet1.RowCount - 1))
                        {
                            sprOSOther_Sheet1.RowCount += 1;
                        }

                        // Same spare-row rule as the 89A sheet. It only fires when the count-based
                        // growth above has not already made room for the current row.
                        if (row >= checked(sprOSOther_Sheet1.RowCount - 1))
                        {
                            sprOSOther_Sheet1.RowCount += 1;
                        }

                        // Nature of income goes in column 0 as given, and the amount goes in
                        // column 1 as text.
                        sprOSOther_Sheet1.Cells[row, 0].Text = otherIncome.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[row, 1].Text = Conversions.ToString(otherIncome.OthAmount);
                        row = checked((short)(row + 1));
                    }
                }
                finally
                {
                    enumerator.Dispose();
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
            // Reset here, although the PF block below writes to text boxes rather than to sheet
            // rows.
            row = 0;
            // Both the container and its detail list are null-checked, so a container without
            // details leaves the three PF controls unchanged.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls))
            {
                var pfEnumerator = ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.GetEnumerator();
                try
                {
                    // Every entry writes to the same three controls. After the loop they show only
                    // the last entry's assessment year, income benefit and tax benefit.
                    while (pfEnumerator.MoveNext())
                    {

                        BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson pfDetail = pfEnumerator.Current;
                        cboOSPFAY.Text = pfDetail.AssessmentYear;
                        txtOSPFIncome.Text = Conversions.ToString(pfDetail.IncomeBenefit);
                        txtOSPFTax.Text = Conversions.ToString(pfDetail.TaxBenefit);
                    }
                }
                finally
                {
                    pfEnumerator.Dispose();
                }
            }
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
            // Seeded from the sheet's non-empty row count, so imported sources are appended after
            // rows that already hold data instead of overwriting from the top. Say 2 rows are
            // already filled: the first imported source lands in row 2.
            row = checked((short)sprOSSI_Sheet1.NonEmptyRowCount);
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
            {
                var sourceEnumerator = ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.GetEnumerator();
                try
                {
                    while (sourceEnumerator.MoveNext())
                    {


                        BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson sourceDetail = sourceEnumerator.Current;
                        // Same count-based growth as the other-income sheet. It is tested on every
                        // pass against the total number of source entries.
                        if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= checked(sprOSSI_Sheet1.RowCount - 1))
                        {
                            sprOSSI_Sheet1.RowCount += 1;
                        }

                        // Guards against a negative seed from NonEmptyRowCount, so row 0 is the
                        // lowest index written.
                        if (row < 0)
                            row = 0;
                        if (row >= checked(sprOSSI_Sheet1.RowCount - 1))
                        {
                            sprOSSI_Sheet1.RowCount += 1;
                        }

                        // The description is set through Value rather than Text, so the cell
                        // stores the string as its value. Column 1 gets the amount as text.
                        sprOSSI_Sheet1.Cells[row, 0].Value = sourceDetail.SourceDescription;
                        sprOSSI_Sheet1.Cells[row, 1].Text = Conversions.ToString(sourceDetail.SourceAmount);
                        row = checked((short)(row + 1));
                    }
                }
                finally
                {
                    sourceEnumerator.Dispose();
                }
            }
            // Called directly with null sender and arguments, so the handler must not depend on
            // either. It has to run after the loop above so it sees the imported source rows.
            sprOSSI_Change(null, null);
            txtOS_SI_PassIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
            row = 0;
            // txtDTAA is filled only when both the pass-through gross details and the special-rate
            // block are present, even though only the special-rate block is read.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS))
            {
                BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson incChargblSplRateOS = ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS;
                txtDTAA.Text = Conversions.ToString(incChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
            }
            row = 0;
            // The DTAA rows need both the special-rate block and its NRIOsDTAA container. The
            // detail list inside the container is enumerated without its own null check.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) && !Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
            {
                var dtaaEnumerator = ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.GetEnumerator();

                try
                {
                    while (dtaaEnumerator.MoveNext())
                    {
                        BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson dtaaDetail = dtaaEnumerator.Current;
                        // Same spare-row growth as the 89A sheet, starting again from row 0.
                        if (row >= checked(sprOS2_Sheet1.RowCount - 1))
                        {
                            sprOS2_Sheet1.RowCount += 1;
                        }

                        // Column order is amount, nature of income, country name, country code,
                        // treaty article, treaty rate, certificate flag, item number, Act rate,
                        // then applicable rate.
                        sprOS2_Sheet1.Cells[row, 0].Text = Conversions.ToString(dtaaDetail.DTAAamt);
                        sprOS2_Sheet1.Cells[row, 1].Text = dtaaDetail.NatureOfIncome;
                        sprOS2_Sheet1.Cells[row, 2].Text = dtaaDetail.CountryName;
                        sprOS2_Sheet1.Cells[row, 3].Text = dtaaDetail.CountryCodeExcludingIndia;
                        sprOS2_Sheet1.Cells[row, 4].Text = dtaaDetail.DTAAarticle;
                        sprOS2_Sheet1.Cells[row, 5].Text = Conversions.ToString(dtaaDetail.RateAsPerTreaty);
                        // CompareString with false is a case-sensitive binary comparison. Only an
                        // exact "Y" shows "Yes", while "y", any other value or null shows "No".
                        sprOS2_Sheet1.Cells[row, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtaaDetail.TaxRescertifiedFlag, "Y", false) == 0, (object) "Yes", (object) "No"));
                        // The item number goes through Value, not Text, so the cell keeps the
                        // original object rather than a formatted string.
                        sprOS2_Sheet1.Cells[row, 7].Value = dtaaDetail.ItemNoincl;
                        sprOS2_Sheet1.Cells[row, 8].Text = Conversions.ToString(dtaaDetail.RateAsPerITAct);
                        sprOS2_Sheet1.Cells[row, 9].Text = Conversions.ToString(dtaaDetail.ApplicableRate);
                        row = checked((short)(row + 1));
                    }
                }
                finally
                {
                    dtaaEnumerator.Dispose();
                }
            }
            // Invoked with nulls after the DTAA rows are written, for the same ordering reason as
            // the source sheet handler above.
            sprOS2_Change(null, null);
            // The deduction figures come from Deductions, which is read with no null check. A
            // missing Deductions block would throw here, after the earlier controls were already
            // filled.
            txtExpensesSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
            txtDeductionUs57iia.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia);
            txtDepreciationSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
            txtTotalSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
            txtUsrIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
            txtIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
            txtOSDed58.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
            txtOSDed59.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
            txtIncreliefus89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS);
            txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
            // Conversion.Val first turns the total into a Double, then Conversions.ToString
            // formats that number. Every other total here is converted directly to text.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val((object)ITR3.ScheduleOS.TotOthSrcNoRaceHorse));
            // The race horse block is optional. When it is absent, the five race horse text boxes
            // keep their previous contents.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFromOwnHorse))
            {
                txtReceiptRaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.Receipts);
                txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57);
                txtOSDed58RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                txtOSDed59RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
            }
            // Accrual grid rows are fixed per category, 0 through 10, in the order of these
            // blocks. Columns 1 to 5 hold the five date-range periods in sequence, and column 0 is
            // never written here. A category that is absent leaves its row as it was. DateRange is
            // read without a null check once its category is present.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115BBDA))
            {
                sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
            }
            // Row 1 holds lottery income, using the same five-period column layout as row 0.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFrmLottery))
            {
                sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
            }
            // Row 2 is filled only when this dividend category exists in the return.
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
            // Row 6 holds the DTAA dividend periods.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendDTAA))
            {
                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
            }
            // Row 7 holds the notified 89A income periods.
            if (!Information.IsNothing(ITR3.ScheduleOS.NOT89A))
            {
                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
            }
            // For row 8, column 2 is read from the Upto15Of9 property, not Up16Of6To15Of9. The
            // other four columns use the same properties as earlier rows.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFrmOnGames))
            {
                sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
            }
            // Row 9 also reads column 2 from Upto15Of9, like row 8.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115A1aA))
            {
                sprOSAccruDtls_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
            }
            // Row 10 is the last fixed row and returns to the Up16Of6To15Of9 property for column
            // 2.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115BBDAaiii))
            {
                sprOSAccruDtls_Sheet1.Cells[10, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[10, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[10, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3);
            }
        }
    }
}
