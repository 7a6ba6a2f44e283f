/*
 * Copies the "other sources" schedule of a parsed ITR6 JSON object into this form's text boxes and
 * FarPoint sheets, so that a loaded return appears on screen. ImportScheduleOS reads
 * ITR6.ScheduleOS in one pass: scalar amounts go to text boxes, variable-length detail lists go to
 * grid rows that grow on demand, and optional date-range blocks fill fixed rows of the accrual
 * grid. The method only writes and never clears anything, so optional blocks that are absent leave
 * those controls holding whatever they had before. It also resets and advances the form-level
 * counter i, which other members of the partial class can see.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon.IncOthThanOwnRaceHorseJSon;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon.IncOthThanOwnRaceHorseJSon.OthersIncJson;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Takes the return object by ref but only reads from it, so the caller's object is left
        /// unchanged. Nothing happens at all when ScheduleOS is null. Otherwise
        /// IncOthThanOwnRaceHorse and its Deductions are dereferenced without a null check, so both
        /// must be present whenever ScheduleOS is.
        /// </summary>
        private void ImportScheduleOS(ref ITR6JSon ITR6)
        {
            // In a checked block, the short counter, the int counter and the cast from
            // NonEmptyRowCount all throw OverflowException instead of wrapping. For example, a
            // short past 32767 rows throws rather than becoming a negative row index.
            checked
            {
                // Guards the whole import on ScheduleOS. Each property is passed through
                // GetObjectValue before the null test because it is read as an object.
                if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS)))
                {
                    // Each amount is converted to its string form with the VB Conversions helpers
                    // and written to Text. These boxes are assigned on every import whatever the
                    // value, unlike the optional blocks further down.
                    txtOtherGrossIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate));
                    txtDividendsIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross));
                    txtDividendOthThan22e.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e));
                    txtDividend22e.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e));
                    txtDividend22f.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f));
                    txtInterestIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross));
                    txtOSbnksaving.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank));
                    txtOSTermDeposit.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit));
                    txtOSTaxRefund.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund));
                    txtOSPassInc.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome));
                    txtOSotherinterest.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers));
                    txtRentalIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs));
                    txtTot562x.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x));
                    txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x));
                    txtimmovpropwithoutcons562x.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x));
                    txtimmovpropinadeqcons562x.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x));
                    txtanyotherpropwithoutcons562x.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x));
                    txtanyotherpropinadeqcons562x.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x));
                    txtOS562xii.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii));
                    txtOSOthers.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome));
                    // A single short counter serves as the row index for the first grid and later
                    // for the second and third grids. It is reassigned before each reuse, so its
                    // value does not carry from one grid to the next.
                    short num = 0;
                    // Only OthersInc itself is null-checked, and its OthersIncDtls list is
                    // enumerated directly. Rows are written from index 0 and overwrite whatever
                    // the grid held in those rows.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc)))
                    {
                        foreach (OthersIncDtlOSJson othersIncDtlOSJson in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                        {
                            // Grows the sheet by one row whenever the next write would land on the
                            // last row, so one empty row always stays below the data. For example,
                            // with RowCount 3 and num 2, RowCount becomes 4, row 2 is written and
                            // row 3 stays blank.
                            if (num >= sprOSOther_Sheet1.RowCount - 1)
                            {
                                // Both locals refer to the same sheet, so these three lines amount
                                // to RowCount += 1.
                                SheetView sheetView = sprOSOther_Sheet1;
                                SheetView sheetView2 = sheetView;
                                sheetView.RowCount = sheetView2.RowCount + 1;
                            }
                            // The income description goes in as the cell's raw Value, while the
                            // amount is converted to a string and set through Text.
                            sprOSOther_Sheet1.Cells[(int)num, 0].Value = othersIncDtlOSJson.OthNatOfInc;
                            sprOSOther_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(othersIncDtlOSJson.OthAmount));
                            // num += 1 on a short inside checked arithmetic throws once the count
                            // passes 32767.
                            num += 1;
                        }
                    }
                    // The special-rate totals and the 68 to 69D amounts are plain scalar copies
                    // from the same IncOthThanOwnRaceHorse object.
                    txtOSTotSI.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates));
                    txtWinningFromLotteries.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB));
                    txtWinningfromgame115BBJ.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ));
                    txtOSTot115BBE.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE));
                    txtOS68.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68));
                    txtOS69.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69));
                    txtOS69A.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A));
                    txtOS69B.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B));
                    txtOS69C.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C));
                    txtOS69D.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D));
                    txtIncChrgAtSpecialRate.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross));
                    // OthersGrossDtls is iterated directly, with no wrapper object around the list
                    // as there is for OthersInc.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)))
                    {
                        foreach (OthersGrossDtlsJSon othersGrossDtlsJSon in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                        {
                            // This loop does not count its own rows. Each item goes to the row
                            // given by the number of non-empty rows, so new entries follow rows
                            // the sheet already held. For example, with 2 filled rows the next
                            // item goes to row 2, and that row becomes non-empty and pushes the
                            // following item to row 3. This only advances if a written row counts
                            // as non-empty.
                            num = (short)sprOSSI_Sheet1.NonEmptyRowCount;
                            // Clamps a negative count to zero so the index used below is never
                            // negative.
                            if (num < 0)
                            {
                                num = 0;
                            }
                            // Uses the same keep-one-spare-row rule as the first grid, applied to
                            // the computed row.
                            if (num >= sprOSSI_Sheet1.RowCount - 1)
                            {
                                SheetView sheetView = sprOSSI_Sheet1;
                                SheetView sheetView2 = sheetView;
                                sheetView.RowCount = sheetView2.RowCount + 1;
                            }
                            // Writes the description as Value and the amount as converted Text,
                            // the same split as in the first grid. The loop ends without touching
                            // num, because the next pass recomputes it.
                            sprOSSI_Sheet1.Cells[(int)num, 0].Value = othersGrossDtlsJSon.SourceDescription;
                            sprOSSI_Sheet1.Cells[(int)num, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(othersGrossDtlsJSon.SourceAmount));
                        }
                    }
                    txtOS_SI_PassIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate));
                    // The counter is reset here because the second grid's loop left it at the last
                    // row it wrote.
                    num = 0;
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)))
                    {
                        // Pass-through detail rows are written from index 0 with the same growth
                        // rule, overwriting existing rows rather than appending after them.
                        foreach (PTIOthersGrossDtlsJson ptiothersGrossDtlsJson in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                        {
                            if (num >= sprOSPTI_Sheet1.RowCount - 1)
                            {
                                SheetView sheetView = sprOSPTI_Sheet1;
                                SheetView sheetView2 = sheetView;
                                sheetView.RowCount = sheetView2.RowCount + 1;
                            }
                            sprOSPTI_Sheet1.Cells[(int)num, 0].Value = ptiothersGrossDtlsJson.SourceDescription;
                            // SourceAmount is assigned straight to Text without conversion, so in
                            // this type it is already a string, unlike the object-typed amounts
                            // above.
                            sprOSPTI_Sheet1.Cells[(int)num, 1].Text = ptiothersGrossDtlsJson.SourceAmount;
                            num += 1;
                        }
                    }
                    // The DTAA total is only read when the special-rate block exists. Otherwise
                    // txtDTAA keeps its previous text.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS)))
                    {
                        // Val parses the leading numeric part of the value, so "1500" becomes 1500
                        // and text that does not start with a number gives 0. The box therefore
                        // always shows a number once this block runs.
                        txtDTAA.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs)));
                    }
                    // i is not declared in this method, so it is a member of the form. It is reset
                    // to 0 here and left holding the number of DTAA rows written, which other code
                    // of the class can observe.
                    i = 0;
                    // The short-circuit && ensures NRIOsDTAA is only read after its parent has
                    // been checked. The inner NRIDTAADtlsSchOS list is then enumerated without its
                    // own check.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS)) && !Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA)))
                    {
                        foreach (NRIDTAADtlsSchOSJSon nridtaadtlsSchOSJSon in ITR6.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                        {
                            // Uses the same spare-row growth rule as the other grids, indexed with
                            // the int counter i instead of the short.
                            if (i >= sprOS2_Sheet1.RowCount - 1)
                            {
                                SheetView sheetView = sprOS2_Sheet1;
                                SheetView sheetView2 = sheetView;
                                sheetView.RowCount = sheetView2.RowCount + 1;
                            }
                            // The ten columns run in this order: DTAA amount, nature of income,
                            // country name, country code, treaty article, treaty rate, certificate
                            // flag, Act section, Act rate and applicable rate. Numeric fields are
                            // converted to strings and the text fields are copied as they are.
                            sprOS2_Sheet1.Cells[i, 0].Text = Conversions.ToString(nridtaadtlsSchOSJSon.DTAAamt);
                            sprOS2_Sheet1.Cells[i, 1].Text = nridtaadtlsSchOSJSon.NatureOfIncome;
                            sprOS2_Sheet1.Cells[i, 2].Text = nridtaadtlsSchOSJSon.CountryName;
                            sprOS2_Sheet1.Cells[i, 3].Text = nridtaadtlsSchOSJSon.CountryCodeExcludingIndia;
                            sprOS2_Sheet1.Cells[i, 4].Text = nridtaadtlsSchOSJSon.DTAAarticle;
                            sprOS2_Sheet1.Cells[i, 5].Text = Conversions.ToString(nridtaadtlsSchOSJSon.RateAsPerTreaty);
                            sprOS2_Sheet1.Cells[i, 6].Text = nridtaadtlsSchOSJSon.TaxRescertifiedFlag;
                            // CompareString with textCompare false is a binary, case-sensitive
                            // comparison, so only the exact string "5A1bB" is rewritten to "5A1bA"
                            // in column 7. Every other section string, including differently cased
                            // ones, is stored unchanged.
                            if (Operators.CompareString(nridtaadtlsSchOSJSon.SecITAct, "5A1bB", false) == 0)
                            {
                                sprOS2_Sheet1.Cells[i, 7].Value = "5A1bA";
                            }
                            else
                            {
                                sprOS2_Sheet1.Cells[i, 7].Value = nridtaadtlsSchOSJSon.SecITAct;
                            }
                            sprOS2_Sheet1.Cells[i, 8].Text = Conversions.ToString(nridtaadtlsSchOSJSon.RateAsPerITAct);
                            sprOS2_Sheet1.Cells[i, 9].Text = Conversions.ToString(nridtaadtlsSchOSJSon.ApplicableRate);
                            // Increments the form-level counter through a temporary. The checked
                            // context still makes this throw at int.MaxValue.
                            int num2 = i;
                            i = num2 + 1;
                        }
                    }
                    // The three section 57 deduction values come from the Deductions sub-object,
                    // which must be non-null at this point.
                    txtExpensesSec57.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses));
                    txtDepreciationSec57.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation));
                    txtTotalSec57.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions));
                    txtOSDed58.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58));
                    txtOSDed59.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59));
                    // Two different totals land in two boxes: the balance comes from
                    // IncOthThanOwnRaceHorse, and the overall non-race-horse total comes directly
                    // from ScheduleOS.
                    txtIncomeFrmOthSrc.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse));
                    txtOtherIncomeOthSource.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.TotOthSrcNoRaceHorse));
                    // The race horse block is optional. When it is absent, these five boxes are
                    // not touched and keep any earlier values.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFromOwnHorse)))
                    {
                        txtReceiptRaceHorse.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFromOwnHorse.Receipts));
                        txtDeductionSec57RaceHorse.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFromOwnHorse.DeductSec57));
                        txtOSDed58RaceHor.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58));
                        txtOSDed59RaceHor.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59));
                        txtBalanceRaceHorseIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse));
                    }
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6));
                        sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9));
                        sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12));
                        sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3));
                        sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3));
                    }
                    // In the accrual grid, the lottery figures fill row 0 across columns 1 to 5,
                    // one column per date range in the order of the DateRange properties. Column 0
                    // is never written here.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmLottery)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[0, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[0, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[0, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[0, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[0, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
                    }
                    // Online game winnings fill row 1 in the same five-column layout, stored as
                    // raw Values.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmOnGames)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[1, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[1, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[1, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[1, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
                    }
                    // DividendIncUs115BBDA fills row 2 through Text, with each value converted to
                    // a string, whereas most of the other accrual rows store raw objects through
                    // Value.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6));
                        sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9));
                        sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12));
                        sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3));
                        sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3));
                    }
                    // Each remaining category owns a fixed row, 3 through 9, and none of these
                    // writes grows the sheet. The accrual grid must therefore already have at
                    // least ten rows and six columns.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1ai)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[3, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[3, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[3, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[3, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[3, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
                    }
                    // Row 4 takes the DividendIncUs115A1aA block's five period values as raw
                    // Values when that block is present.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1aA)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[4, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[4, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[4, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[4, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[4, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
                    }
                    // Row 5 holds DividendIncUs115AC. When it is absent, row 5 keeps its previous
                    // contents.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AC)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[5, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[5, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[5, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[5, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[5, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
                    }
                    // Row 6 holds DividendIncUs115AD1iDiv in the same layout.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1iDiv)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[6, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[6, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[6, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[6, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[6, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3);
                    }
                    // Row 7 holds DividendIncUs115AD1IBd in the same layout.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1IBd)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[7, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[7, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[7, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[7, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[7, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3);
                    }
                    // Row 8 takes the DividendDTAA accrual values across the same five period
                    // columns.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendDTAA)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[8, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[8, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[8, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[8, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[8, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
                    }
                    // Row 9 is the last fixed row written, filled from DividendIncUs115BBDAaiii
                    // when that block is present.
                    if (!Information.IsNothing(RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDAaiii)))
                    {
                        sprOSAccruDtls_Sheet1.Cells[9, 1].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6);
                        sprOSAccruDtls_Sheet1.Cells[9, 2].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9);
                        sprOSAccruDtls_Sheet1.Cells[9, 3].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12);
                        sprOSAccruDtls_Sheet1.Cells[9, 4].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3);
                        sprOSAccruDtls_Sheet1.Cells[9, 5].Value = RuntimeHelpers.GetObjectValue(ITR6.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3);
                    }
                }
            }
        }
    }
}
