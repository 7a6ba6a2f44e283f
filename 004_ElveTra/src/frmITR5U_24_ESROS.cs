/*
 * Copies the ESR and OS schedules of a parsed ITR-5 return object into the controls of the
 * frmITR5U_24 form: a fixed grid for the section 35 deductions, many text boxes for other-source
 * income, four growable grids for repeated detail items, and a fixed accrual grid split into five
 * date-range columns. Each schedule has its own null guard, so a return that lacks one schedule
 * still fills the other. Most amounts are passed through Conversion.Val, which yields a Double,
 * and are then formatted back to text. One local row counter, loopTo, is shared and reset between
 * the grid loops.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using static BriteRex.API21.ITR5U_24MainJson;

namespace ElveTra
{
    public partial class frmITR5U_24
    {
        /// <summary>
        /// Reads the return object and writes only to form controls; ITR5 is never reassigned here
        /// despite being passed by ref. Controls whose JSON node is absent are skipped rather than
        /// cleared, so they keep whatever they held before the call.
        /// </summary>
        private void ImportScheduleESR_OS(ref ITRJson.ITR5Json ITR5)
        {
            // Only the top-level ScheduleESR is null-checked. DeductionUs35, each of its nine
            // section nodes and each DeductUs35 are dereferenced directly, so a missing node
            // raises NullReferenceException and stops the rest of the import, including Schedule
            // OS.
            if (ITR5.ScheduleESR is not null)

            {
                // Row i of sprDeduction35 is tied to one section node, in this order: 35_1_i,
                // 35_1_ii, 35_1_iia, 35_1_iii, 35_1_iv, 2AA, 2AB, CCC, CCD for rows 0 to 8.
                // Columns 1, 2 and 3 always take AmtDebPL, AmtUs35Allowable and
                // ExcessAmtOverDebPL, and column 0 is never written. Reordering grid rows means
                // changing these indexes too.
                sprDeduction35_Sheet1.Cells[0, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[1, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[2, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[3, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[4, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;
                // Row 5 starts the second group of nodes (Section35_2AA); these sit directly under
                // DeductionUs35 like the 35_1 nodes, with the same three-column layout.
                sprDeduction35_Sheet1.Cells[5, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[6, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[7, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[8, 1].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value =
                    ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }

            // ScheduleOS is the second independent block. Inside it, IncOthThanOwnRaceHorse, its
            // Deductions node and IncFromOwnHorse are used without checks, while the detail lists
            // and the accrual nodes are each checked separately.
            if (ITR5.ScheduleOS is not null)
            {
                // Conversion.Val returns a Double, so the box shows that number's default string
                // form; for example, a stored amount of 1500 becomes "1500", with no grouping or
                // decimals.
                txtOtherGrossIncome.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate).ToString();
                // The three dividend amounts skip Conversion.Val and are formatted with their own
                // ToString, so their text follows the property type rather than Double formatting.
                txtDividendsIncome.Text = ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross.ToString();
                this.txtDividendOthThan22e.Text = ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e.ToString();
                this.txtDividend22e.Text = ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e.ToString();
                txtInterestIncome.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross).ToString();
                txtOSbnksaving.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank).ToString();
                txtOSTermDeposit.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit).ToString();
                txtOSTaxRefund.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund).ToString();
                txtOSPassInc.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome).ToString();
                txtOSotherinterest.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers).ToString();
                txtRentalIncome.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs).ToString();
                // The 562x values are copied one per text box, in the same way as the interest
                // lines; the form does not recompute Tot562x from its parts.
                txtTot562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x).ToString();
                txtOSaggrtvaluewithoutcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x).ToString();
                txtimmovpropwithoutcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x).ToString();
                txtimmovpropinadeqcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x).ToString();
                txtanyotherpropwithoutcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x).ToString();
                txtanyotherpropinadeqcons562x.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x).ToString();
                txtOS562XII.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii).ToString();
                txtOSOthers.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome).ToString();
                // loopTo is the write index for the OthersInc grid. The later loops either reset
                // it to 0 or overwrite it from NonEmptyRowCount, so no value carries over from one
                // grid to the next.
                var loopTo = 0;
                // Some returns have no OthersInc node, therefore it is checked for null
                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc is not null)
                {
                    // The OthersInc node is null-checked but OthersIncDtls is not; if the node
                    // exists and its list is null, the foreach throws.
                    foreach (ITRJson.ITR5Json.OthersIncJson.OthersIncDtlsJson OthInc in ITR5.ScheduleOS
                                 .IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                    {
                        // This keeps one spare blank row below the last written row. For example,
                        // with RowCount 3, indexes 0 and 1 are written as they are; at index 2, 2
                        // >= 2 raises RowCount to 4, row 2 is filled and row 3 stays empty.
                        if (loopTo >= sprOSOther_Sheet1.RowCount - 1)
                            sprOSOther_Sheet1.RowCount += 1;
                        // Writing starts at row 0, so items already in the grid are overwritten
                        // rather than appended. The description goes into Value, while the amount
                        // goes into Text so the cell type can parse it.
                        sprOSOther_Sheet1.Cells[loopTo, 0].Value = OthInc.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[loopTo, 1].Text = OthInc.OthAmount.ToString();
                        loopTo += 1;
                    }
                }

                // Income at special rates is read as a single total; its per-source breakdown
                // fills sprOSSI in the loop below.
                txtOSTotSI.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates)
                    .ToString();
                txtWinningFromLotteries.Text = Conversion
                    .Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB).ToString();
                txtOSTot115BBE.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE).ToString();
                txtWinningfromgame115BBJ.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ).ToString();
                txtOS68.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68).ToString();
                txtOS69.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69)
                    .ToString();
                txtOS69A.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A).ToString();
                txtOS69B.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B)
                    .ToString();
                txtOS69C.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C)
                    .ToString();
                txtOS69D.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D)
                    .ToString();
                txtIncChrgAtSpecialRate.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross).ToString();
                // Nothing in this method clears sprOSSI first, so rows left from an earlier import
                // stay, and new items are added after them.
                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls is not null)
                {
                    foreach (ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson
                                 .OthersGrossDtlsJson Others in ITR5.ScheduleOS.IncOthThanOwnRaceHorse
                                 .OthersGrossDtls)
                    {
                        // The index is recomputed from NonEmptyRowCount on every pass instead of
                        // being incremented. With two filled rows the value is 2, so the next item
                        // lands in row 2. If an item leaves both cells blank, that row is not
                        // counted and the next item overwrites it.
                        loopTo = sprOSSI_Sheet1.NonEmptyRowCount;
                        // Clamps a negative NonEmptyRowCount to 0 so the Cells indexer never gets
                        // a negative row.
                        if (loopTo < 0)
                            loopTo = 0;
                        // Uses the same spare-row growth rule as the OthersInc grid.
                        if (loopTo >= sprOSSI_Sheet1.RowCount - 1)
                            sprOSSI_Sheet1.RowCount += 1;
                        sprOSSI_Sheet1.Cells[loopTo, 0].Value = Others.SourceDescription;
                        sprOSSI_Sheet1.Cells[loopTo, 1].Text = Others.SourceAmount.ToString();
                    }
                }

                // Pass-through income at special rates is shown as a total, and the per-source
                // rows follow in sprOSPTI.
                txtOS_SI_PassIncome.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate).ToString();

                loopTo = 0;
                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls is not null)
                {
                    foreach (ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson
                                 .PTIOthersGrossDtlsJson PTIOthers in ITR5.ScheduleOS
                                 .IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                    {
                        // Like sprOSSI, this appends after the grid's existing non-empty rows, and
                        // the 0 set just before the loop is replaced on the first pass.
                        loopTo = sprOSPTI_Sheet1.NonEmptyRowCount;
                        if (loopTo < 0)
                            loopTo = 0;
                        if (loopTo >= sprOSPTI_Sheet1.RowCount - 1)
                            sprOSPTI_Sheet1.RowCount += 1;
                        sprOSPTI_Sheet1.Cells[loopTo, 0].Value = PTIOthers.SourceDescription;
                        sprOSPTI_Sheet1.Cells[loopTo, 1].Text = PTIOthers.SourceAmount.ToString();
                    }
                }

                // When IncChargblSplRateOS is null, txtDTAA is not written, and the treaty grid
                // below is skipped by the same test.
                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS is not null)
                    txtDTAA.Text = Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS
                        .TotalAmtTaxUsDTAASchOs).ToString();
                // The treaty grid is written from row 0 with a plain counter, so rows already
                // there are overwritten in order rather than appended.
                loopTo = 0;
                // Both IncChargblSplRateOS and NRIOsDTAA must be present; NRIDTAADtlsSchOS itself
                // is iterated without a null check.
                if (ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS is not null &&
                    ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA is not null)
                    foreach (ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson
                                 .NRIOsDTAAJson.NRIDTAADtlsSchOSJson DTAA in ITR5.ScheduleOS
                                 .IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                    {
                        // Uses the same growth rule as the other grids, keeping a blank row after
                        // the last treaty entry.
                        if (loopTo >= sprOS2_Sheet1.RowCount - 1)
                            sprOS2_Sheet1.RowCount += 1;
                        // Each treaty entry fills ten columns in a fixed order: amount, nature,
                        // country name, country code, article, treaty rate, certificate flag,
                        // item, Act rate and applicable rate. Only column 7 is set through Value,
                        // and the rest through Text.
                        sprOS2_Sheet1.Cells[loopTo, 0].Text = DTAA.DTAAamt.ToString();
                        sprOS2_Sheet1.Cells[loopTo, 1].Text = DTAA.NatureOfIncome;
                        sprOS2_Sheet1.Cells[loopTo, 2].Text = DTAA.CountryName;
                        sprOS2_Sheet1.Cells[loopTo, 3].Text = DTAA.CountryCodeExcludingIndia;
                        sprOS2_Sheet1.Cells[loopTo, 4].Text = DTAA.DTAAarticle.ToString();
                        sprOS2_Sheet1.Cells[loopTo, 5].Text = DTAA.RateAsPerTreaty.ToString();
                        sprOS2_Sheet1.Cells[loopTo, 6].Text = DTAA.TaxRescertifiedFlag;
                        sprOS2_Sheet1.Cells[loopTo, 7].Value = DTAA.ItemNoincl;
                        sprOS2_Sheet1.Cells[loopTo, 8].Text = DTAA.RateAsPerITAct.ToString();
                        sprOS2_Sheet1.Cells[loopTo, 9].Text = DTAA.ApplicableRate.ToString();
                        loopTo += 1;
                    }

                // Deductions is dereferenced without a check, so a return with
                // IncOthThanOwnRaceHorse but no Deductions node throws here, after the grids above
                // have already been filled.
                txtExpensesSec57.Text = Conversion
                    .Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses).ToString();
                txtDepreciationSec57.Text = Conversion
                    .Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation).ToString();
                txtTotalSec57.Text = Conversion
                    .Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions).ToString();
                // The amounts under sections 58 and 59 come directly from the return and are not
                // derived from the section 57 figures above.
                txtOSDed58.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58).ToString();
                txtOSDed59.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59).ToString();

                // Two balances are shown side by side: BalanceNoRaceHorse from the non-race-horse
                // node and TotOthSrcNoRaceHorse from the schedule root. Each is copied as stored,
                // and neither is computed from the other.
                txtIncomeFrmOthSrc.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse).ToString();
                txtOtherIncomeOthSource.Text =
                    Conversion.Val(ITR5.ScheduleOS.TotOthSrcNoRaceHorse).ToString();

                // IncFromOwnHorse is read without a null check. The five race-horse figures fill
                // their own text boxes, independent of the non-race-horse balance.
                txtReceiptRaceHorse.Text = Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.Receipts).ToString();
                txtDeductionSec57RaceHorse.Text = Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57)
                    .ToString();
                txtOSDed58RaceHor.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58).ToString();
                txtOSDed59RaceHor.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59).ToString();
                txtBalanceRaceHorseIncome.Text =
                    Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse).ToString();

                // sprOSAccruDtls has fixed rows, one per income node: 0 lottery, 1 online games, 2
                // DividendIncUs115BBDA, 3 DividendIncUs115A1ai, 4 DividendIncUs115A1aA, 5
                // DividendIncUs115AC, 6 DividendIncUs115AD1iDiv, 7 DividendIncUs115AD1IBd, 8
                // DividendDTAA. Columns 1 to 5 take the five DateRange fields in declaration
                // order. DateRange itself is not null-checked.
                if (ITR5.ScheduleOS.IncFrmLottery is not null)
                {
                    // The values are written through ToString directly, without Conversion.Val, so
                    // the cell text follows the property type's own formatting.
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text =
                        ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text =
                        ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text =
                        ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text =
                        ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3.ToString();
                }

                // Row 1 holds online-game income. Like every accrual row, it is left unchanged
                // when its node is absent.
                if (ITR5.ScheduleOS.IncFrmOnGames is not null)
                {
                    sprOSAccruDtls_Sheet1.Cells[1, 1].Text = ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[1, 2].Text =
                        ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[1, 3].Text =
                        ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[1, 4].Text =
                        ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[1, 5].Text =
                        ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3.ToString();
                }

                // Row 2 starts the dividend rows, and each dividend node maps to exactly one row
                // of the grid.
                if (ITR5.ScheduleOS.DividendIncUs115BBDA is not null)
                {
                    sprOSAccruDtls_Sheet1.Cells[2, 1].Text =
                        ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[2, 2].Text =
                        ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[2, 3].Text =
                        ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[2, 4].Text =
                        ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[2, 5].Text =
                        ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3.ToString();
                }

                // Row 3 uses the same column order as row 2, so a value's column is decided only
                // by which DateRange field it comes from.
                if (ITR5.ScheduleOS.DividendIncUs115A1ai is not null)
                {
                    sprOSAccruDtls_Sheet1.Cells[3, 1].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[3, 2].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[3, 3].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[3, 4].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[3, 5].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3.ToString();
                }

                // Row 4 is keyed to DividendIncUs115A1aA. This node and DividendIncUs115A1ai in
                // row 3 differ only in letter case, so swapping them would silently cross the two
                // rows.
                if (ITR5.ScheduleOS.DividendIncUs115A1aA is not null)
                {
                    sprOSAccruDtls_Sheet1.Cells[4, 1].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[4, 2].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[4, 3].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[4, 4].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[4, 5].Text =
                        ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3.ToString();
                }

                // Row 5 is filled from DividendIncUs115AC, using the same five DateRange fields.
                if (ITR5.ScheduleOS.DividendIncUs115AC is not null)
                {
                    sprOSAccruDtls_Sheet1.Cells[5, 1].Text =
                        ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[5, 2].Text =
                        ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[5, 3].Text =
                        ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[5, 4].Text =
                        ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[5, 5].Text =
                        ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3.ToString();
                }

                // Rows 6 and 7 come from DividendIncUs115AD1iDiv and DividendIncUs115AD1IBd, two
                // separate nodes with separate null checks.
                if (ITR5.ScheduleOS.DividendIncUs115AD1iDiv is not null)
                {
                    sprOSAccruDtls_Sheet1.Cells[6, 1].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[6, 2].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[6, 3].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[6, 4].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[6, 5].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3.ToString();
                }

                // Row 7 is the last of the section-keyed dividend rows. Adding another accrual
                // node means choosing a free grid row and making sure the grid has that many rows.
                if (ITR5.ScheduleOS.DividendIncUs115AD1IBd is not null)
                {
                    sprOSAccruDtls_Sheet1.Cells[7, 1].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[7, 2].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[7, 3].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[7, 4].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[7, 5].Text =
                        ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3.ToString();
                }

                // Row 8, from DividendDTAA, is the last row this method writes in sprOSAccruDtls.
                // Its five columns follow the same DateRange order as every other accrual row.
                if (ITR5.ScheduleOS.DividendDTAA is not null)
                {
                    sprOSAccruDtls_Sheet1.Cells[8, 1].Text = ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6.ToString();
                    sprOSAccruDtls_Sheet1.Cells[8, 2].Text =
                        ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9.ToString();
                    sprOSAccruDtls_Sheet1.Cells[8, 3].Text =
                        ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12.ToString();
                    sprOSAccruDtls_Sheet1.Cells[8, 4].Text =
                        ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3.ToString();
                    sprOSAccruDtls_Sheet1.Cells[8, 5].Text =
                        ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3.ToString();
                }
            }
        }
    }
}
