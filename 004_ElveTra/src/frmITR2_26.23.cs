/*
 * Copies the Schedule OS figures of a loaded ITR-2 return object into the controls of the
 * frmITR2_26 form. ImportScheduleOS walks the nested ITR.ITR2.ScheduleOS tree from top to bottom.
 * Single amounts go into text boxes through Conversions.ToString, repeating detail lists go into
 * FarPoint sheets with one row per entry, and per-period accrual amounts go into fixed cells of
 * one grid. One short counter serves as the row index for each sheet in turn and is reset or
 * reseeded before each list. After two of the sheets are filled, their change handlers are run
 * directly, so whatever those handlers derive from the sheet contents reflects the imported rows.
 */
namespace ElveTra
{
    using System.Windows.Forms;
    using BriteRex.API21;
    using FarPoint.Win.Spread;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Writes into form controls and returns nothing. The JSON object is only read and is never
        /// reassigned here, although it is passed by ref. Controls whose source node is null keep
        /// whatever they held before. Calling this on a form that already holds data can therefore
        /// leave a mix of earlier and imported values.
        /// </summary>
        private void ImportScheduleOS(ref ITR2_26MainJson objJSon)
        {
            // Row cursor shared by all the sheet loops below. Every increment is checked, so a
            // list that reaches 32768 entries throws OverflowException instead of wrapping to a
            // negative row index.
            short i = 0;

            // ITR, ITR2, ScheduleOS and IncOthThanOwnRaceHorse are dereferenced here without a
            // null test. The object must carry that whole path, or this first line throws
            // NullReferenceException before any control changes. Each amount is rendered with
            // Conversions.ToString, and no number formatting is applied in this method.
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
            txtOSOthers.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
            {
                // Only the OthersInc node is tested. Its OthersIncDtls list is enumerated as it
                // stands, so whenever OthersInc is present it needs a non-null list.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc) == false)
                {
                    // Rows are written from row 0 upward because i still holds its initial 0.
                    // Imported entries overwrite the sheet's first rows, and rows past the last
                    // entry are not cleared.
                    foreach (var othersIncDtl in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                    {
                        // Grows the sheet by one row whenever the cursor reaches the last existing
                        // row. When the sheet starts with at least one row, an empty row therefore
                        // always stays below the data. Example: with RowCount 2, entry 0 (0 >= 1
                        // is false) goes to row 0. Entry 1 (1 >= 1 is true) raises RowCount to 3
                        // and goes to row 1, which leaves row 2 empty.
                        if (i >= sprOSOther_Sheet1.RowCount - 1)
                        {
                            sprOSOther_Sheet1.RowCount += 1;
                        }

                        // Column 0 takes the nature-of-income text unchanged, and column 1 takes
                        // the amount converted to text.
                        sprOSOther_Sheet1.Cells[i, 0].Text = othersIncDtl.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[i, 1].Text = Conversions.ToString(othersIncDtl.OthAmount);

                        i = checked((short)(i + 1));
                    }
                }

                // These special-rate and unexplained-amount figures are read whether or not
                // OthersInc was present. They come straight from IncOthThanOwnRaceHorse.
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
                // The provident-fund block below writes only to text boxes and never reads i. The
                // next sheet loop seeds i itself.
                i = 0;
                // Both TaxAccumulatedBalRecPF and its detail list are tested before use. If either
                // is null, the three provident-fund text boxes are skipped and keep their earlier
                // text.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF) ==
                    false)
                {
                    if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF
                        .TaxAccmltdBalRecPFDtls) == false)
                    {
                        foreach (var taxAccmltdBalRecPFDtl in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse
                            .TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
                        {
                            // Each iteration overwrites the same three text boxes, so when there
                            // are several detail entries only the last one stays on screen. With
                            // an empty list the boxes keep their earlier text.
                            txtOSPFAY.Text = taxAccmltdBalRecPFDtl.AssessmentYear;
                            txtOSPFIncome.Text = Conversions.ToString(taxAccmltdBalRecPFDtl.IncomeBenefit);
                            txtOSPFTax.Text = Conversions.ToString(taxAccmltdBalRecPFDtl.TaxBenefit);
                        }
                    }
                }

                // The OthersGross total goes into its own text box and is taken as stored. It is
                // not summed from the detail rows loaded just below.
                txtIncChrgAtSpecialRate.Text =
                    Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
                // Unlike the other sheets, this cursor starts at the sheet's NonEmptyRowCount, so
                // imported special-rate entries are appended after the rows that already hold data
                // instead of overwriting them. Example: with rows 0 and 1 filled, the count is 2
                // and the first imported entry lands in row 2. The checked cast throws if the
                // count exceeds 32767.
                i = checked((short)sprOSSI_Sheet1.NonEmptyRowCount);
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls) == false)
                {
                    foreach (var othersGrossDtl in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                    {
                        // Keeps the cursor from ever addressing a negative row index before the
                        // cell is written.
                        if (i < 0)
                            i = 0;
                        // Same grow-by-one rule as the other-income sheet, so a trailing empty row
                        // is kept below the appended entries.
                        if (i >= sprOSSI_Sheet1.RowCount - 1)
                        {
                            sprOSSI_Sheet1.RowCount += 1;
                        }

                        // The description is stored through the cell's Value, whereas the amount
                        // in column 1 is stored through Text.
                        sprOSSI_Sheet1.Cells[i, 0].Value = othersGrossDtl.SourceDescription;
                        sprOSSI_Sheet1.Cells[i, 1].Text = Conversions.ToString(othersGrossDtl.SourceAmount);
                        i = checked((short)(i + 1));
                    }
                }

                // Runs the sheet's change handler directly, with null sender and event arguments,
                // after every row is in place. Whatever the handler derives from the sheet is then
                // computed once from the full list. The handler must not depend on either
                // argument.
                sprOSSI_Change(null, null);

                // The pass-through special-rate total goes into its own text box, taken as stored.
                // Its detail rows follow in a separate sheet.
                txtOS_SI_PassIncome.Text =
                    Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
                // Reset to 0, so pass-through entries overwrite sprOSPTISI from its first row.
                // This differs from the append behaviour used just above. The same negative-index
                // guard and grow-by-one rule apply inside the loop.
                i = 0;
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls) ==
                    false)
                {
                    foreach (var ptiOthersGrossDtl in objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse
                        .PTIOthersGrossDtls)
                    {
                        if (i < 0)
                            i = 0;
                        if (i >= sprOSPTISI_Sheet1.RowCount - 1)
                        {
                            sprOSPTISI_Sheet1.RowCount += 1;
                        }

                        // As in the special-rate sheet, the description goes through Value and the
                        // amount through Text.
                        sprOSPTISI_Sheet1.Cells[i, 0].Value = ptiOthersGrossDtl.SourceDescription;
                        sprOSPTISI_Sheet1.Cells[i, 1].Text = Conversions.ToString(ptiOthersGrossDtl.SourceAmount);
                        i = checked((short)(i + 1));
                    }
                }

                i = 0;
                // Two levels are tested here: IncChargblSplRateOS and its NRIOsDTAA node. The
                // NRIDTAADtlsSchOS list inside NRIOsDTAA is enumerated directly, so it must be
                // non-null when that node exists.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) ==
                    false)
                {
                    if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS
                        .NRIOsDTAA) == false)
                    {
                        // Each treaty entry fills one row of ten columns. Writing starts at row 0
                        // because i was just reset, and the sheet grows by the same last-row rule
                        // as the other sheets.
                        foreach (var nridtaADtlsSchO in
                            objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA
                                .NRIDTAADtlsSchOS)
                        {
                            if (i >= sprOS2_Sheet1.RowCount - 1)
                            {
                                sprOS2_Sheet1.RowCount += 1;
                            }

                            // Columns 0 to 9 take, in order: DTAAamt, NatureOfIncome, CountryName,
                            // CountryCodeExcludingIndia, DTAAarticle, RateAsPerTreaty, the
                            // certificate flag, ItemNoincl, RateAsPerITAct and ApplicableRate.
                            sprOS2_Sheet1.Cells[i, 0].Text = Conversions.ToString(nridtaADtlsSchO.DTAAamt);
                            sprOS2_Sheet1.Cells[i, 1].Text = nridtaADtlsSchO.NatureOfIncome;
                            sprOS2_Sheet1.Cells[i, 2].Text = nridtaADtlsSchO.CountryName;
                            sprOS2_Sheet1.Cells[i, 3].Text = nridtaADtlsSchO.CountryCodeExcludingIndia;

                            sprOS2_Sheet1.Cells[i, 4].Text = nridtaADtlsSchO.DTAAarticle;
                            sprOS2_Sheet1.Cells[i, 5].Text = Conversions.ToString(nridtaADtlsSchO.RateAsPerTreaty);
                            // The flag is compared against "Y" with binary, case-sensitive
                            // comparison, which the false argument selects. Only exactly "Y" shows
                            // "Yes". "y", an empty string or null all show "No", since
                            // CompareString treats null as an empty string. IIf returns an object,
                            // which is why the result passes through Conversions.ToString.
                            sprOS2_Sheet1.Cells[i, 6].Text = Conversions
                                .ToString(Interaction.IIf(
                                    Operators.CompareString(nridtaADtlsSchO.TaxRescertifiedFlag, "Y", false) == 0,
                                    "Yes", "No"));
                            // ItemNoincl is stored through the cell's Value rather than Text,
                            // unlike the columns around it.
                            sprOS2_Sheet1.Cells[i, 7].Value = nridtaADtlsSchO.ItemNoincl;
                            sprOS2_Sheet1.Cells[i, 8].Text = Conversions.ToString(nridtaADtlsSchO.RateAsPerITAct);
                            sprOS2_Sheet1.Cells[i, 9].Text = Conversions.ToString(nridtaADtlsSchO.ApplicableRate);
                            i = checked((short)(i + 1));
                        }
                    }

                    // The treaty tax total is set whenever IncChargblSplRateOS exists, even when
                    // its NRIOsDTAA node was null and no treaty rows were written.
                    txtDTAA.Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS
                            .TotalAmtTaxUsDTAASchOs);
                }

                // Runs the treaty sheet's change handler directly with null arguments, whether or
                // not any treaty rows were imported. Its derived values are therefore refreshed on
                // every import.
                spros2_Change(null, null);
                // Deductions is read without a null test, so it must be present in the object. Its
                // amounts fill the deduction boxes in turn, and TotDeductions is copied as given
                // rather than summed from the other five.
                txtExpensesSec57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse
                    .Deductions.Expenses);
                txtUsrIntExp57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions
                    .UsrIntExp57);
                txtIntExp57.Text =
                    Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
                txtDeductionUs57iia.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse
                    .Deductions.DeductionUs57iia);
                txtDepreciationSec57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse
                    .Deductions.Depreciation);
                txtTotalSec57.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions
                    .TotDeductions);

                // The AmtNotDeductibleUs58, ProfitChargTaxUs59 and BalanceNoRaceHorse figures are
                // copied as stored. Nothing in this method recomputes the balance from the amounts
                // above.
                txtOSDed58.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse
                    .AmtNotDeductibleUs58);
                txtOSDed59.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse
                    .ProfitChargTaxUs59);
                txtIncomeFrmOthSrc.Text =
                    Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
                // The total is passed through Conversion.Val first. For text, that keeps only a
                // leading number: "1500" shows 1500, "1500x" shows 1500, and text with no leading
                // number shows 0.
                txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleOS
                    .TotOthSrcNoRaceHorse));

                // Race-horse figures are filled only when IncFromOwnHorse exists. Otherwise those
                // five text boxes keep their previous text.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse) == false)
                {
                    txtReceiptRaceHorse.Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.Receipts);
                    txtDeductionSec57RaceHorse.Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57);
                    txtOSDed58RaceHor.Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                    txtOSDed59RaceHor.Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                    txtBalanceRaceHorseIncome.Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
                }

                // sprOSAccruDtls has one fixed row per income kind and five period columns, 1 to
                // 5, running from Upto15Of6 to Up16Of3To31Of3. Column 0 is never written here.
                // Each block runs only when its node is non-null, and its DateRange is then read
                // without a test, so a present node must carry one. No rows are added, so the grid
                // must already have at least 11 rows for row index 10 below.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery) == false)
                {
                    // Lottery amounts fill row 0, one period per column.
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
                }

                // Online-game amounts fill row 1 under the same five period columns.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[1, 1].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[1, 2].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[1, 3].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[1, 4].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[1, 5].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
                }

                // The dividend kinds take rows 2 to 8 in order: DividendIncUs115BBDA,
                // DividendIncUs115A1ai, DividendIncUs115A1aA, DividendIncUs115AC,
                // DividendIncUs115ACA, DividendIncUs115AD1i and DividendDTAA. Each block moves one
                // row down.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDA) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDA.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1ai) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1ai.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1ai.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115A1aA) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1aA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1aA.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AC) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AC.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AC.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AC.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115ACA) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115ACA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115ACA.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115ACA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115ACA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115ACA.DateRange.Up16Of3To31Of3);
                }

                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115AD1i) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AD1i.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AD1i.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AD1i.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AD1i.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115AD1i.DateRange.Up16Of3To31Of3);
                }

                // DividendDTAA fills row 8, the last of the dividend rows.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[8, 1].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[8, 2].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[8, 3].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[8, 4].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[8, 5].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
                }

                // NOT89A amounts fill row 9.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.NOT89A) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[9, 1].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[9, 2].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[9, 3].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[9, 4].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[9, 5].Text =
                        Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
                }

                // DividendIncUs115BBDAaiii fills row 10, the last accrual row. If this node is
                // missing, row 10 keeps what it held before.
                if (Information.IsNothing(objJSon.ITR.ITR2.ScheduleOS.DividendIncUs115BBDAaiii) == false)
                {
                    sprOSAccruDtls_Sheet1.Cells[10, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDAaiii.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[10, 2].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDAaiii.DateRange.Upto15Of9);
                    sprOSAccruDtls_Sheet1.Cells[10, 3].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[10, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[10, 5].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleOS
                        .DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3);
                }

            }
        }


    }
}
