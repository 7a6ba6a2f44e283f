/*
 * Copies one schedule of a parsed return object into this form's text boxes and spreadsheet grids,
 * reading only and never writing back to the object. A single method walks the schedule top to
 * bottom, guarding each nested section with a null check so that missing sections leave their
 * controls as they were. Scalar amounts go into text boxes through Conversions.ToString. Lists go
 * row by row into four grid sheets, which grow as needed. A final block fills fixed rows of a
 * date-range grid from up to nine optional sections.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR7 is passed by ref but never reassigned here, so the caller's reference is unchanged;
        /// the method only reads from it. It returns nothing and has no effect beyond setting
        /// control text and cell values, so calling it twice with the same object gives the same
        /// display.
        /// </summary>
        private void ImportScheduleOS(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            // When the whole schedule is null the method returns without touching any control, so
            // values from an earlier load stay on screen.
            if (!(ITR7.ScheduleOS == null))
            {
                // This guard covers only the block of fields under IncOthThanOwnRaceHorse; the
                // total read after the block, the race-horse fields and the date-range grid are
                // still loaded when it is null.
                if (!(ITR7.ScheduleOS.IncOthThanOwnRaceHorse == null))
                {
                    txtOtherGrossIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
                    txtDividendsIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
                    txtDividend22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
                    txtDividend22f.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
                    txtDividendOthThan22e.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
                    txtInterestIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
                    txtOSbnksaving.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
                    txtOSTermDeposit.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
                    txtOSTaxRefund.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
                    txtOSPassInc.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
                    txtOSotherinterest.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
                    txtRentalIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs);
                    txtTot562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
                    txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
                    txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
                    txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
                    txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
                    txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
                    txtOSIncDisallwnExmpUs10.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncDisallwnExmpUs10);
                    txtOSOthers.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
                    // Both the container and its detail list must be present, because the loop
                    // reads OthersIncDtls from OthersInc.
                    if (!(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc == null) && !(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls == null))
                    {
                        // indxOthSrc is the next sheet row to write; rows start at 0 and existing
                        // cells are overwritten, while rows past the end of the list keep whatever
                        // they held before.
                        int indxOthSrc;
                        indxOthSrc = 0;
                        foreach (var srcDtls in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                        {
                            // The test compares the list's total Count, not the current index,
                            // with RowCount - 1, and RowCount rises on each hit. For example, 3
                            // entries on a 2-row sheet add a row on every pass, so RowCount goes
                            // 3, 4, 5. With 3 entries on a 10-row sheet the test is never true and
                            // nothing is added.
                            if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= sprOSOther_Sheet1.RowCount - 1)
                                sprOSOther_Sheet1.RowCount += 1;
                            // Column 0 holds the nature of the income and column 1 its amount; the
                            // amount goes in as the raw object through Value rather than as text.
                            sprOSOther_Sheet1.Cells[indxOthSrc, 0].Value = srcDtls.OthNatOfInc;
                            sprOSOther_Sheet1.Cells[indxOthSrc, 1].Value = srcDtls.OthAmount;
                            indxOthSrc += 1;
                        }
                    }

                    // These special-rate and unexplained-amount fields are read straight from the
                    // object and not summed here, so any totals shown are whatever the object
                    // already holds.
                    txtOSTotSI.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
                    txtWinningFromLotteries.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
                    txtOSTot115BBE.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
                    txtOS68.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
                    txtOS69.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
                    txtOS69A.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
                    txtOS69B.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
                    txtOS69C.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
                    txtOS69D.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
                    txtIncChrgAtSpecialRate.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);

                    // Unlike the first list, there is no outer container to check; OthersGrossDtls
                    // hangs directly off IncOthThanOwnRaceHorse.
                    if (!(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls == null))
                    {
                        int indxOthOSSplRates;
                        indxOthOSSplRates = 0;
                        foreach (var srcDtls in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                        {
                            // The same Count-based growth as the first list: sprOSSI_Sheet1 gains
                            // a row on each pass while the list's Count is at least RowCount - 1.
                            if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= sprOSSI_Sheet1.RowCount - 1)
                                sprOSSI_Sheet1.RowCount += 1;
                            sprOSSI_Sheet1.Cells[indxOthOSSplRates, 0].Value = srcDtls.SourceDescription;
                            sprOSSI_Sheet1.Cells[indxOthOSSplRates, 1].Value = srcDtls.SourceAmount;
                            indxOthOSSplRates += 1;
                        }
                    }

                    // The pass-through total is written before the detail rows and does not depend
                    // on PTIOthersGrossDtls being present.
                    txtOS_SI_PassIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
                    if (!(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls == null))
                    {
                        int indxPOthOSGross;
                        indxPOthOSGross = 0;
                        foreach (var srcDtls in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                        {
                            // Here growth is tested against the running index. A row is added
                            // whenever the row about to be written is the last one, so one spare
                            // row always follows the data. Starting from 2 rows with 3 entries:
                            // index 0 adds nothing, index 1 makes 3 rows, index 2 makes 4, and row
                            // 3 is left empty.
                            if (indxPOthOSGross >= sprOSPTI_Sheet1.RowCount - 1)
                                sprOSPTI_Sheet1.RowCount += 1;
                            sprOSPTI_Sheet1.Cells[indxPOthOSGross, 0].Value = srcDtls.SourceDescription;
                            sprOSPTI_Sheet1.Cells[indxPOthOSGross, 1].Value = srcDtls.SourceAmount;
                            indxPOthOSGross += 1;
                        }
                    }

                    // Both IncChargblSplRateOS and NRIOsDTAA must be non-null, so txtDTAA stays
                    // unset when the object has special-rate totals but no NRIOsDTAA part, even
                    // though the total itself is read from IncChargblSplRateOS.
                    if (!(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS == null) && !(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA == null))
                    {
                        txtDTAA.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalOSGrossChargblSplRate);
                        if (!(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS == null))
                        {
                            // indDTAA counts the rows written into sprOS2_Sheet1, starting at row
                            // 0.
                            int indDTAA;
                            indDTAA = 0;
                            foreach (var srcDtls in ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                            {
                                // Growth follows the same Count-based test as the first two lists,
                                // checked against sprOS2_Sheet1's own RowCount.
                                if (ITR7.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Count >= sprOS2_Sheet1.RowCount - 1)
                                    sprOS2_Sheet1.RowCount += 1;
                                // The ten columns run in this order: amount, nature of income,
                                // country name, country code, treaty article, treaty rate,
                                // residency-certificate flag, item number, rate under the act and
                                // applicable rate. The text columns use Text and the numeric ones
                                // use Value.
                                sprOS2_Sheet1.Cells[indDTAA, 0].Value = srcDtls.DTAAamt;
                                sprOS2_Sheet1.Cells[indDTAA, 1].Text = srcDtls.NatureOfIncome;
                                sprOS2_Sheet1.Cells[indDTAA, 2].Text = srcDtls.countryname;
                                sprOS2_Sheet1.Cells[indDTAA, 3].Text = srcDtls.CountryCode;
                                sprOS2_Sheet1.Cells[indDTAA, 4].Text = srcDtls.DTAAarticle;
                                sprOS2_Sheet1.Cells[indDTAA, 5].Value = srcDtls.RateAsPerTreaty;
                                // Operators.CompareString with false does a binary comparison, so
                                // only an exact "Y" shows "Yes"; "y" or any other non-null string
                                // shows "No", and a null flag leaves column 6 as it was.
                                if ((srcDtls.TaxRescertifiedFlag != null))
                                    sprOS2_Sheet1.Cells[indDTAA, 6].Text = Conversions.ToString(Interaction.IIf(0 == Operators.CompareString(srcDtls.TaxRescertifiedFlag, "Y", false), "Yes", "No"));
                                // Column 7 receives ItemNoincl directly, and the guarded line that
                                // follows writes the same value again when it is non-null.
                                sprOS2_Sheet1.Cells[indDTAA, 7].Value = srcDtls.ItemNoincl;
                                if (!(srcDtls.ItemNoincl == null))
                                    sprOS2_Sheet1.Cells[indDTAA, 7].Value = srcDtls.ItemNoincl;
                                sprOS2_Sheet1.Cells[indDTAA, 8].Value = srcDtls.RateAsPerITAct;
                                sprOS2_Sheet1.Cells[indDTAA, 9].Value = srcDtls.ApplicableRate;
                                indDTAA += 1;
                            }
                        }
                    }

                    // The deduction text boxes are filled only when the Deductions object exists.
                    // TotDeductions is shown as stored rather than computed from the four lines
                    // above it.
                    if (!(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions == null))
                    {
                        txtExpensesSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
                        txtDepreciationSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
                        txtUsrIntExp57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
                        txtIntExp57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
                        txtTotalSec57.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
                    }

                    // These two adjustments and the balance are read whether or not Deductions was
                    // present, since they sit directly on IncOthThanOwnRaceHorse.
                    txtOSDed58.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
                    txtOSDed59.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
                    txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR7.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
                }

                // This total sits on ScheduleOS itself, so it loads even when
                // IncOthThanOwnRaceHorse is null.
                txtOtherIncomeOthSource.Text = Conversions.ToString(ITR7.ScheduleOS.TotOthSrcNoRaceHorse);
                // Race-horse figures come from a separate optional section and go into their own
                // five text boxes; receipts, the section 57 deduction, the two adjustments and the
                // balance are all copied as stored.
                if (!(ITR7.ScheduleOS.IncFromOwnHorse == null))
                {
                    txtReceiptRaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.Receipts);
                    txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.DeductSec57);
                    txtOSDed58RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                    txtOSDed59RaceHor.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                    txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR7.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
                }

                // Each date-range block below needs both its section and that section's DateRange
                // to be non-null. It then fills one fixed row of sprOSAccruDtls_Sheet1, using
                // columns 1 to 5 for the five periods in order and leaving column 0 untouched. No
                // rows are added, so rows 0 to 8 must already exist in the sheet.
                if (!(ITR7.ScheduleOS.IncFrmLottery == null) && !(ITR7.ScheduleOS.IncFrmLottery.DateRange == null))
                {
                    // Row 0 is for the IncFrmLottery section; the five period values are stored as
                    // objects through Value.
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Value = ITR7.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3;
                }

                // Row 1 takes the IncFrmOnGames periods, in the same column order as row 0.
                if (!(ITR7.ScheduleOS.IncFrmOnGames == null) && !(ITR7.ScheduleOS.IncFrmOnGames.DateRange == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[1, 1].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[1, 2].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[1, 3].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[1, 4].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[1, 5].Value = ITR7.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3;
                }

                // Row 2 takes DividendIncUs115BBDA; when this section or its DateRange is null,
                // row 2 keeps its previous cells.
                if (!(ITR7.ScheduleOS.DividendIncUs115BBDA == null) && !(ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[2, 1].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[2, 2].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[2, 3].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[2, 4].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[2, 5].Value = ITR7.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3;
                }

                // Row 3 takes DividendIncUs115A1ai.
                if (!(ITR7.ScheduleOS.DividendIncUs115A1ai == null) && !(ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[3, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[3, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[3, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[3, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[3, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3;
                }

                // Row 4 takes DividendIncUs115A1aA, which differs from the previous row's section
                // only in the final letters of its name.
                if (!(ITR7.ScheduleOS.DividendIncUs115A1aA == null) && !(ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[4, 1].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[4, 2].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[4, 3].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[4, 4].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[4, 5].Value = ITR7.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3;
                }

                // Row 5 takes DividendIncUs115AC.
                if (!(ITR7.ScheduleOS.DividendIncUs115AC == null) && !(ITR7.ScheduleOS.DividendIncUs115AC.DateRange == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[5, 1].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[5, 2].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[5, 3].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[5, 4].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[5, 5].Value = ITR7.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3;
                }

                // Row 6 takes DividendIncUs115AD1iDiv.
                if (!(ITR7.ScheduleOS.DividendIncUs115AD1iDiv == null) && !(ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[6, 1].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[6, 2].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[6, 3].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[6, 4].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[6, 5].Value = ITR7.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3;
                }

                // Row 7 takes DividendDTAA.
                if (!(ITR7.ScheduleOS.DividendDTAA == null) && !(ITR7.ScheduleOS.DividendDTAA.DateRange == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[7, 1].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[7, 2].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[7, 3].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[7, 4].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[7, 5].Value = ITR7.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3;
                }

                // Row 8, the last fixed row, takes DividendIncUs115BBDAaiii. It is kept apart from
                // the DividendIncUs115BBDA section that fills row 2.
                if (!(ITR7.ScheduleOS.DividendIncUs115BBDAaiii == null) && !(ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange == null))
                {
                    sprOSAccruDtls_Sheet1.Cells[8, 1].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6;
                    sprOSAccruDtls_Sheet1.Cells[8, 2].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9;
                    sprOSAccruDtls_Sheet1.Cells[8, 3].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12;
                    sprOSAccruDtls_Sheet1.Cells[8, 4].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3;
                    sprOSAccruDtls_Sheet1.Cells[8, 5].Value = ITR7.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3;
                }
            }
        }
    }
}
