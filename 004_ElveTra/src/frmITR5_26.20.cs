/*
 * Copies two schedules of an already deserialized ITR5 return object into this form's spreadsheet
 * sheets and text boxes. The ESR part writes a fixed nine-row grid of section 35 amounts. The OS
 * part fills scalar text boxes and then several variable-length sheets: other income details,
 * special-rate sources, pass-through sources and DTAA rows. It finishes with a fixed accrual grid
 * of five date-range columns per income type. Each schedule is imported only when present, and a
 * skipped branch leaves that schedule's controls holding whatever they held before.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR5_26MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        // 30-07-2024, Import For ESR
        private void ImportScheduleESR_OS(ref ITR5Json ITR5)
        {
            // When ScheduleESR is absent the whole deduction grid is left untouched rather than
            // cleared, so earlier values stay on screen.
            if ((ITR5.ScheduleESR != null))
            {
                // Rows of sprDeduction35 follow a fixed order, one row per subsection: 35(1)(i),
                // (ii), (iia), (iii), (iv), 35(2AA), 35(2AB), 35CCC and 35CCD, rows 0 to 8.
                // Columns 1, 2 and 3 take the debited amount, the allowable amount and the excess
                // for that row. Column 0 is never written here.
                sprDeduction35_Sheet1.Cells[0, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[1, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[2, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[3, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[4, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;
                // Row 5 starts the subsections outside 35(1): 2AA, then 2AB at row 6. Reordering
                // these lines would misplace amounts, because the sheet itself does not track
                // which subsection each row holds.
                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;
                // Rows 7 and 8 carry 35CCC and 35CCD. They complete the nine fixed rows the sheet
                // must already have.
                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }
            // 30-07-2024, Import For OS
            if ((ITR5.ScheduleOS != null))
            {
                // Conversion.Val turns the property into a double, and Conversions.ToString
                // formats that double for display. For example, a stored 1500 shows as "1500", and
                // a value Val cannot parse shows as "0".
                txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate));
                // The three dividend fields skip Conversion.Val and pass the property straight to
                // Conversions.ToString, so their text follows the property's own conversion rather
                // than a parsed number.
                txtDividendsIncome.Text = Conversions.ToString(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
                txtDividendOthThan22e.Text = Conversions.ToString(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
                txtDividend22e.Text = Conversions.ToString(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
                txtInterestIncome.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross));
                txtOSbnksaving.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank));
                txtOSTermDeposit.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit));
                txtOSTaxRefund.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund));
                txtOSPassInc.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome));
                txtOSotherinterest.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers));
                txtRentalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs));
                // The 56(2)(x) total and its four components are imported as stored. Nothing here
                // checks that the parts add up to txtTot562x.
                txtTot562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x));
                txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x));
                txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x));
                txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x));
                txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x));
                txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x));
                txtOS562XII.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii));
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome));
                // i is a short row cursor that several loops below reuse. It starts at 0, and each
                // later block either resets it or recomputes it before use.
                var i = default(short);
                // Only the OthersInc wrapper is null-checked. Its OthersIncDtls collection is
                // enumerated directly.
                if ((ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc != null))
                {
                    foreach (ITR5Json.OthersIncJson.OthersIncDtlsJson OtherInc in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                    {
                        // The sheet grows whenever the cursor reaches its last row, so one spare
                        // row always follows the written one. Trace with RowCount 3: rows 0 and 1
                        // are written, then at i = 2 the check 2 >= 2 raises RowCount to 4, row 2
                        // is written, and row 3 stays empty.
                        if (i >= sprOSOther_Sheet1.RowCount - 1)
                            sprOSOther_Sheet1.RowCount += 1;
                        // The nature-of-income column is set through Value, while the amount
                        // column is set through Text as a formatted string.
                        sprOSOther_Sheet1.Cells[i, 0].Value = OtherInc.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[i, 1].Text = Conversions.ToString(OtherInc.OthAmount);
                        // Conversion.Int truncates i + 1, which is already whole, so the net
                        // effect is a plain increment of the cursor. The cast back to short wraps
                        // if more than 32767 rows arrive.
                        i = (short)Conversion.Int(i + 1);
                    }
                }
                // These special-rate and deemed-income totals (115BB, 115BBE, 115BBJ and sections
                // 68 to 69D) are copied as stored, not recomputed from detail rows.
                txtOSTotSI.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates));
                txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB));
                txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE));
                txtWinningfromgame115BBJ.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ));
                txtOS68.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68));
                txtOS69.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69));
                txtOS69A.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A));
                txtOS69B.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B));
                txtOS69C.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C));
                txtOS69D.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D));
                // OthersGross sets the special-rate total box. Its detail rows follow in sprOSSI.
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross));
                if ((ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls != null))
                {
                    foreach (ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson OthersGross in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                    {
                        // Unlike the earlier loop, the target row comes from the sheet's own
                        // NonEmptyRowCount on every pass. Entries therefore land after any rows
                        // that already hold data, including rows left from a previous import, and
                        // i is never incremented here.
                        i = (short)sprOSSI_Sheet1.NonEmptyRowCount;
                        // Clamps a negative count to row 0 so the Cells indexer is never given a
                        // negative row.
                        if (i < 0)
                            i = 0;
                        // Uses the same spare-row rule as the other-income sheet: reaching the
                        // last row index adds one row before writing.
                        if (i >= sprOSSI_Sheet1.RowCount - 1)
                            sprOSSI_Sheet1.RowCount += 1;
                        // SourceDescription goes to column 0 through Value and SourceAmount to
                        // column 1 through Text.
                        sprOSSI_Sheet1.Cells[i, 0].Value = OthersGross.SourceDescription;
                        sprOSSI_Sheet1.Cells[i, 1].Text = Conversions.ToString(OthersGross.SourceAmount);
                    }
                }
                // The pass-through special-rate total is shown in its own box. Its detail rows go
                // to sprOSPTI below.
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate));
                i = 0;
                if ((ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls != null))
                {
                    foreach (ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson othersgross in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                    {
                        // 1.2023 12-12-2023 ITR5_21.01.3
                        i = (short)sprOSPTI_Sheet1.NonEmptyRowCount;
                        // Guards the row index the same way as the sprOSSI loop: a negative count
                        // maps to row 0.
                        if (i < 0)
                            i = 0;
                        // The PTI sheet keeps the spare-row rule: at the last row index one row is
                        // added before writing.
                        if (i >= sprOSPTI_Sheet1.RowCount - 1)
                            sprOSPTI_Sheet1.RowCount += 1;
                        // Each pass appends after the last non-empty row of sprOSPTI, so imported
                        // PTI rows follow any rows already present.
                        sprOSPTI_Sheet1.Cells[i, 0].Value = othersgross.SourceDescription;
                        sprOSPTI_Sheet1.Cells[i, 1].Text = Conversions.ToString(othersgross.SourceAmount);
                    }
                }
                // txtDTAA is written only when the special-rate OS block exists. Otherwise it
                // keeps its previous text.
                if ((ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS != null))
                {
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs));
                }

                // The reset is required. After the PTI loop, i holds a value derived from another
                // sheet's row count, and the counter-driven DTAA loop below would otherwise start
                // that far down sprOS2.
                i = 0;
                // The && short-circuits, so NRIOsDTAA is read only when its parent block is
                // present. The NRIDTAADtlsSchOS collection itself is enumerated without a separate
                // check.
                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS != null && ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA != null)
                {
                    foreach (ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson ter in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                    {
                        // Uses the same grow rule as the first loop, giving one spare trailing row
                        // after the last DTAA entry.
                        if (i >= sprOS2_Sheet1.RowCount - 1)
                            sprOS2_Sheet1.RowCount += 1;
                        // Ten columns per DTAA entry. Numeric fields (amount, article and the
                        // three rates) go through Conversions.ToString, and string fields are
                        // assigned as they are.
                        sprOS2_Sheet1.Cells[i, 0].Text = Conversions.ToString(ter.DTAAamt);
                        sprOS2_Sheet1.Cells[i, 1].Text = ter.NatureOfIncome;
                        sprOS2_Sheet1.Cells[i, 2].Text = ter.CountryName;
                        sprOS2_Sheet1.Cells[i, 3].Text = ter.CountryCodeExcludingIndia;
                        sprOS2_Sheet1.Cells[i, 4].Text = Conversions.ToString(ter.DTAAarticle);
                        sprOS2_Sheet1.Cells[i, 5].Text = Conversions.ToString(ter.RateAsPerTreaty);
                        sprOS2_Sheet1.Cells[i, 6].Text = ter.TaxRescertifiedFlag;
                        // ItemNoincl is set through Value rather than Text, like the description
                        // columns in the other sheets.
                        sprOS2_Sheet1.Cells[i, 7].Value = ter.ItemNoincl;
                        sprOS2_Sheet1.Cells[i, 8].Text = Conversions.ToString(ter.RateAsPerITAct);
                        sprOS2_Sheet1.Cells[i, 9].Text = Conversions.ToString(ter.ApplicableRate);
                        // Moves the cursor so the next DTAA entry takes the following row.
                        i = (short)Conversion.Int(i + 1);
                    }
                }
                // Section 57 expenses, depreciation and their total are copied independently.
                // Nothing here checks that TotDeductions equals the sum of the other two.
                txtExpensesSec57.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses));
                txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation));
                txtTotalSec57.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions));
                // Amounts disallowed under section 58 and profits taxable under section 59 are
                // imported as stored, with no arithmetic applied.
                txtOSDed58.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58));
                txtOSDed59.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59));
                // The balance and the overall other-sources total are taken from the return rather
                // than derived from the boxes filled above.
                txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse));
                txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.TotOthSrcNoRaceHorse));
                // The race-horse figures come from IncFromOwnHorse, which, unlike the lottery and
                // dividend blocks below, has no presence check before its members are read.
                txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.Receipts));
                txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57));
                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58));
                txtOSDed59RaceHor.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59));
                // The race-horse balance is imported as stored, like the other balances.
                txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse));
                // IF Lottery
                if ((ITR5.ScheduleOS.IncFrmLottery != null))
                {
                    // Bucket columns run in date order. Upto15Of6 goes to column 1 and
                    // Up16Of3To31Of3 goes to column 5, so a lottery amount accrued in the second
                    // window lands in cell [0, 2].
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
                }

                // IF Games
                if ((ITR5.ScheduleOS.IncFrmOnGames != null))
                {
                    sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
                }

                // IF DIV 115BBDA
                if ((ITR5.ScheduleOS.DividendIncUs115BBDA != null))
                {
                    sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
                }

                // IF DIV 115A1AI
                if ((ITR5.ScheduleOS.DividendIncUs115A1ai != null))
                {
                    sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
                }

                // IF DIV 115A1AIA
                if ((ITR5.ScheduleOS.DividendIncUs115A1aA != null))
                {
                    sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
                }

                // IF DIV 115AC
                if ((ITR5.ScheduleOS.DividendIncUs115AC != null))
                {
                    sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
                }

                // IF Div 115AD1i
                if ((ITR5.ScheduleOS.DividendIncUs115AD1iDiv != null))
                {
                    sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3);
                }

                // IF Div 115AD1IIB
                if ((ITR5.ScheduleOS.DividendIncUs115AD1IBd != null))
                {
                    sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3);
                }

                // IF Div DTAA
                if ((ITR5.ScheduleOS.DividendDTAA != null))
                {
                    sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
                }
            }
        }
    }
}
