/*
 * Copies the ESR and OS schedules of a deserialized ITR-5 return object into this form's grids and
 * text boxes. Each schedule is skipped whole when it is null. A present schedule has its fixed
 * values written to known cells or boxes, and its variable-length lists written into grids that
 * gain rows as needed. A short counter is shared by the list loops and is reset or recomputed
 * before each one, so the order of the blocks matters. Nothing is cleared first, so controls that
 * a missing schedule or category would fill keep their earlier contents.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Linq;
using System.Windows.Forms;
using System.Data.OleDb;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using OpenQA.Selenium;
using FarPoint.Win;
using System.Runtime.CompilerServices;
using System.Dynamic;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The object is passed by ref but only read here. Every write goes to a control on the
        /// form, so a second import over an already filled form overwrites the cells it touches and
        /// leaves every other cell as it was.
        /// </summary>
        private void ImportScheduleESR_OS(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // This checks only ScheduleESR itself. DeductionUs35, each Section object and each
            // DeductUs35 below it are dereferenced directly, so the block needs all of them
            // present and throws NullReferenceException on the first one that is null.
            if (!Information.IsNothing(ITR5.ScheduleESR))
            {
                // Rows 0 to 8 of the deduction grid are fixed, one per section in the order
                // written below. Columns 1 to 3 hold, in order, AmtDebPL, AmtUs35Allowable and
                // ExcessAmtOverDebPL. Column 0 is never written here.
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

                // Row 5 starts the sections that are not sub-clauses of 35(1). The row order must
                // stay in step with the grid's layout, or amounts appear against the wrong
                // section.
                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR5.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }

            // As with ESR, only ScheduleOS is null-checked here. IncOthThanOwnRaceHorse,
            // Deductions and IncFromOwnHorse are used below without checks of their own, so they
            // must be present whenever ScheduleOS is.
            if (!Information.IsNothing(ITR5.ScheduleOS))
            {
                // SCHEDULE OS START

                //Schedule OS - Schedule Other Sources
                txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate));
                // The three dividend boxes convert the raw value straight to text, while most
                // other boxes first pass it through Conversion.Val. Val turns the value into a
                // Double, so, for example, an amount of 1500 shows as "1500" whatever its source
                // type.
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
                // This line and the four after it fill separate boxes for the total and for each
                // of its parts. No sum is computed or checked here; each box shows whatever the
                // JSON holds.
                txtTot562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x));
                txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x));
                txtimmovpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x));
                txtimmovpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x));
                txtanyotherpropwithoutcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x));
                txtanyotherpropinadeqcons562x.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x));
                txtOS562XII.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii));
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome));

                // i is a short row index shared by all four list loops below. The first and last
                // loops count it up from zero; the middle two recompute it from the sheet on every
                // pass.
                var i = ((short)0);
                // Only OthersInc is checked. OthersIncDtls is iterated directly, so a null list
                // throws when the foreach starts, and an empty list writes nothing.
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc))
                {
                    foreach (var OthInc in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                    {
                        // Growth rule: whenever the row about to be written is the last row, one
                        // more row is added, so a spare empty row always stays below the data.
                        // Example: with RowCount 3 and i at 2, 2 >= 2 holds, RowCount becomes 4,
                        // the entry goes to row 2 and row 3 stays empty.
                        if (i >= checked(sprOSOther_Sheet1.RowCount - 1))
                        {
                            sprOSOther_Sheet1.RowCount = checked(sprOSOther_Sheet1.RowCount + 1);
                        }

                        // The description goes in through Value, which keeps the object as is. The
                        // amount goes in through Text, as a converted string.
                        sprOSOther_Sheet1.Cells[i, 0].Value = OthInc.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[i, 1].Text = Conversions.ToString(OthInc.OthAmount);
                        // Both the checked addition and the cast to short throw OverflowException
                        // rather than wrapping, so more than 32767 entries stop the import here.
                        i = checked((short)(i + 1));
                    }
                }

                txtOSTotSI.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates));

                //lottery income
                txtWinningFromLotteries.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB));
                txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE));
                txtWinningfromgame115BBJ.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ));
                txtOS68.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68));
                txtOS69.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69));
                txtOS69A.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A));
                txtOS69B.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B));
                txtOS69C.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C));
                txtOS69D.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D));

                // The total is written to its box before the detail rows, and nothing here
                // compares it with the sum of those rows.
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross));
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
                {
                    foreach (var OthInc in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                    {
                        // Unlike the first loop, the row is taken from the sheet's non-empty row
                        // count on every pass, so each entry lands just below the last row already
                        // holding data. That includes rows left from before this import. If an
                        // entry writes nothing that counts as data, the next entry lands on the
                        // same row.
                        i = checked((short)(sprOSSI_Sheet1.NonEmptyRowCount));
                        // Clamps any negative count to row 0 so the cell index is never negative.
                        if (i < 0)
                        {
                            i = 0;
                        }

                        // Same spare-row rule as the first loop, here keyed on the recomputed
                        // index.
                        if (i >= checked(sprOSSI_Sheet1.RowCount - 1))
                        {
                            sprOSSI_Sheet1.RowCount = checked(sprOSSI_Sheet1.RowCount + 1);
                        }

                        sprOSSI_Sheet1.Cells[i, 0].Value = OthInc.SourceDescription;
                        sprOSSI_Sheet1.Cells[i, 1].Text = Conversions.ToString(OthInc.SourceAmount);
                    }
                }

                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate));

                // The loop below overwrites i from the sheet count on its first pass, so this
                // reset only has an effect when the list is null or empty.
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls))
                {
                    foreach (var OthInc in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                    {
                        // Same append-below-existing-data rule as the special-rate list above,
                        // applied to the pass-through grid.
                        i = checked((short)(sprOSPTI_Sheet1.NonEmptyRowCount));
                        if (i < 0)
                        {
                            i = 0;
                        }

                        if (i >= checked(sprOSPTI_Sheet1.RowCount - 1))
                        {
                            sprOSPTI_Sheet1.RowCount = checked(sprOSPTI_Sheet1.RowCount + 1);
                        }

                        sprOSPTI_Sheet1.Cells[i, 0].Value = OthInc.SourceDescription;
                        sprOSPTI_Sheet1.Cells[i, 1].Text = Conversions.ToString(OthInc.SourceAmount);
                    }
                }

                // The DTAA total box is only written when the special-rate object exists.
                // Otherwise it keeps its earlier text.
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS))
                {
                    txtDTAA.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs));
                }
                // The reset is needed here: i still holds the last pass-through row index, and the
                // DTAA loop uses i as a running index that must start at 0.
                i = 0;
                // The && short-circuits, so NRIOsDTAA is read only after its parent is known to be
                // non-null. NRIDTAADtlsSchOS itself is iterated without a check.
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) &&
                    !Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
                {
                    foreach (var DTAAData in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                    {
                        // Same spare-row rule as the first list loop. Because i starts at 0
                        // instead of the sheet count, rows already filled in this grid are
                        // overwritten from the top.
                        if (i >= checked(sprOS2_Sheet1.RowCount - 1))
                        {
                            sprOS2_Sheet1.RowCount = checked(sprOS2_Sheet1.RowCount + 1);
                        }

                        // Columns 0 to 9 take the ten fields in a fixed order. All except column 7
                        // go in as text.
                        sprOS2_Sheet1.Cells[i, 0].Text = Conversions.ToString(DTAAData.DTAAamt);
                        sprOS2_Sheet1.Cells[i, 1].Text = DTAAData.NatureOfIncome;
                        sprOS2_Sheet1.Cells[i, 2].Text = DTAAData.CountryName;
                        sprOS2_Sheet1.Cells[i, 3].Text = DTAAData.CountryCodeExcludingIndia;
                        sprOS2_Sheet1.Cells[i, 4].Text = Conversions.ToString(DTAAData.DTAAarticle);
                        sprOS2_Sheet1.Cells[i, 5].Text = Conversions.ToString(DTAAData.RateAsPerTreaty);
                        sprOS2_Sheet1.Cells[i, 6].Text = DTAAData.TaxRescertifiedFlag;
                        // ItemNoincl is stored through Value, so the cell keeps the object's own
                        // type rather than a string.
                        sprOS2_Sheet1.Cells[i, 7].Value = DTAAData.ItemNoincl; 
                        sprOS2_Sheet1.Cells[i, 8].Text = Conversions.ToString(DTAAData.RateAsPerITAct);
                        sprOS2_Sheet1.Cells[i, 9].Text = Conversions.ToString(DTAAData.ApplicableRate);

                        // Same checked short increment as the first loop; more than 32767 treaty
                        // rows throw OverflowException.
                        i = checked((short)(i + 1)); 
                    }
                }

                //Expenses allowed under section 57
                txtExpensesSec57.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses));
                // Deductions is dereferenced without a null check, so a missing Deductions object
                // throws here and leaves every control below unfilled.
                txtDepreciationSec57.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation));
                txtTotalSec57.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions));

                txtOSDed58.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58));
                txtOSDed59.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59));
                // BalanceNoRaceHorse and TotOthSrcNoRaceHorse go to two different boxes. Both come
                // from the JSON as they are, and neither is derived from the fields above.
                txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse));

                txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.TotOthSrcNoRaceHorse));

                //Schedule OS - Income by way of receipt from horse races
                txtReceiptRaceHorse.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.Receipts));
                // IncFromOwnHorse is used without the null check given to the accrual categories
                // below, so it must be present.
                txtDeductionSec57RaceHorse.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57));
                txtOSDed58RaceHor.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58));
                txtOSDed59RaceHor.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59));
                txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse));

                //ACCURAL INCOME
                if (!Information.IsNothing(ITR5.ScheduleOS.IncFrmLottery))
                {
                    // Rows 0 to 8 of the accrual grid are fixed, one per income category. Columns
                    // 1 to 5 are the five date-range buckets in the order shown, and column 0 is
                    // never written. Each category is checked on its own, so a missing category
                    // leaves only its row unchanged. DateRange is not checked and must be present
                    // whenever its category is.
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
                }

                if (!Information.IsNothing(ITR5.ScheduleOS.IncFrmOnGames))
                {
                    sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
                }

                // Rows 2 to 8 hold the dividend categories. Each row index below must match the
                // grid's row for that category, because nothing else links a row to its source
                // field.
                if (!Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115BBDA))
                {
                    sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
                }

                if (!Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115A1ai))
                {
                    sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
                }

                if (!Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115A1aA))
                {
                    sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
                }

                if (!Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115AC))
                {
                    sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
                }

                if (!Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115AD1iDiv))
                {
                    sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3);
                }

                if (!Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115AD1IBd))
                {
                    sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3);
                }

                // Row 8 is the last fixed row. Adding a category needs a matching row in the grid;
                // with too few rows, writing to a missing row would not land in the sheet as
                // intended.
                if (!Information.IsNothing(ITR5.ScheduleOS.DividendDTAA))
                {
                    sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
                }
            } // SCHEDULE OS END
          }
    }
}
