/*
 * Copies the ESR and OS schedules of a deserialised ITR5 return object into this form's FarPoint
 * Spread sheets and text boxes. The copy goes one way only: values are read from the JSON model
 * and written to controls, and nothing is computed or read back. Fixed-layout schedules land at
 * hard-coded row and column positions, while variable-length detail lists fill or grow grid rows
 * in the order the JSON lists them. A single short row counter is reused across those lists and is
 * reset or recomputed before each one. The grids must already exist with enough rows and columns
 * for the fixed positions before the import runs.
 */
#region Import NameSpaces

using ElvaTec;

using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;

using System;
using System.Data.OleDb;
using System.Windows.Forms;

using MySql.Data.MySqlClient;

using Microsoft.Win32;
using System.Security;

using ElveTra;
using BriteRex.API21;
using Newtonsoft.Json.Linq;

using Syncfusion.Pdf.Parsing;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Interactive;

using Newtonsoft.Json;


using System.Data.SqlClient;
using System.Net.Cache;

#endregion

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the section 35 deduction grid, the other-sources text boxes, the other-sources
        /// detail grids and the accrual grid from ITR5. Each top-level schedule is handled only
        /// when it is present, and anything it leaves out keeps whatever the controls already
        /// showed. Nothing in the method assigns to ITR5 itself.
        /// </summary>
        private void ImportScheduleESR_OS(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // Only ScheduleESR is tested for null. DeductionUs35, every section object and each
            // DeductUs35 child are dereferenced directly, so a return that carries ScheduleESR
            // must carry all nine sections.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleESR))
            {
                // Each row holds one section, in the order the sections appear below (row 0 to row
                // 8). Columns 1 to 3 take the debited amount, the allowable amount and the excess,
                // and column 0 is never written here. Values go in through Value, so the sheet's
                // cell types decide how they are shown.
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

            // Row cursor shared by the OS detail loops that follow. It is a short, so the
            // Convert.ToInt16 calls on NonEmptyRowCount below throw OverflowException beyond 32767
            // rows.
            short iTRow = 0;

            // As with ESR, only the schedule object is tested. IncOthThanOwnRaceHorse, its
            // Deductions and IncFromOwnHorse are read unconditionally, so they must be present
            // whenever ScheduleOS is.
            if (!Information.IsNothing(ITR5.ScheduleOS))
            {
                // Conversion.Val turns each amount into a Double before it is formatted, so the
                // box shows a plain number whatever type the JSON property has; a string such as
                // "1500abc" would come out as 1500.
                txtOtherGrossIncome.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate));

                // The three dividend amounts skip Val and go through Convert.ToString unchanged.
                // Their text is the raw property formatted by its own type, and a null value,
                // where the type allows one, gives an empty box rather than a number.
                txtDividendsIncome.Text = Convert.ToString(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
                txtDividendOthThan22e.Text = Convert.ToString(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
                txtDividend22e.Text = Convert.ToString(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
                // InterestGross and the five interest breakdown boxes below are copied
                // independently; the method does not check that the parts add up to the total.
                txtInterestIncome.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross));

                txtOSbnksaving.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank));
                txtOSTermDeposit.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit));
                txtOSTaxRefund.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund));
                txtOSPassInc.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome));
                txtOSotherinterest.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers));
                txtRentalIncome.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs));
                txtTot562x.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x));
                txtOSaggrtvaluewithoutcons562x.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x));
                txtimmovpropwithoutcons562x.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x));
                txtimmovpropinadeqcons562x.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x));
                txtanyotherpropwithoutcons562x.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x));
                txtanyotherpropinadeqcons562x.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x));

                txtOS562XII.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii));
                txtOSOthers.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome));

                // Other-income details are always written from row 0 down, overwriting existing
                // rows; rows below the last detail written keep their old content.
                iTRow = 0;
                // OthersInc is checked, but its OthersIncDtls collection is enumerated directly
                // and must not be null when OthersInc is present.
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc))
                {
                    // The cursor advances by one after each detail, so the n-th detail in JSON
                    // order lands on row n-1.
                    foreach (var OthersIncDtl in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                    {
                        // Grows the sheet by one row before writing whenever the cursor reaches
                        // the last row, which keeps a spare empty row under the data. With
                        // RowCount 3, details at rows 0 and 1 fit; the third detail, at row 2,
                        // first raises RowCount to 4.
                        if (iTRow >= sprOSOther_Sheet1.RowCount - 1)
                            sprOSOther_Sheet1.RowCount += 1;

                        // The description goes in as a raw Value, while the amount is converted to
                        // a string and set as Text, leaving its interpretation to that cell's cell
                        // type.
                        sprOSOther_Sheet1.Cells[iTRow, 0].Value = OthersIncDtl.OthNatOfInc;
                        sprOSOther_Sheet1.Cells[iTRow, 1].Text = Convert.ToString(OthersIncDtl.OthAmount);

                        iTRow += 1;
                    }
                }
                // The special-rate, lottery, 115BBE and 115BBJ totals are single figures copied
                // straight across; none is summed from or checked against the detail grids filled
                // around them.
                txtOSTotSI.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates));
                txtWinningFromLotteries.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB));
                txtOSTot115BBE.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE));
                txtWinningfromgame115BBJ.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ));

                txtOS68.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68));
                txtOS69.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69));
                txtOS69A.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A));
                txtOS69B.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B));
                txtOS69C.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C));
                txtOS69D.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D));


                // The OthersGross total is shown as is; the details below are added to sprOSSI
                // without being summed against it.
                txtIncChrgAtSpecialRate.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross));
                // Unlike the other-income list, this list appends. The row index is recomputed
                // from NonEmptyRowCount for each detail instead of being counted up, so details
                // land after any rows that already hold data. The cursor value left by the
                // previous loop is not used.
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson OthersGrossDtl in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                    {
                        // No increment follows the write. The next index moves on only because the
                        // cells just written make one more row non-empty; if a detail's written
                        // cells count as empty, the next detail reuses the same row.
                        iTRow = Convert.ToInt16(sprOSSI_Sheet1.NonEmptyRowCount);

                        // Clamps a negative count so that the first write goes to row 0.
                        if (iTRow < 0)
                            iTRow = 0;

                        // Same growth rule as the other-income grid, keeping one empty row below
                        // the appended detail.
                        if (iTRow >= sprOSSI_Sheet1.RowCount - 1)
                            sprOSSI_Sheet1.RowCount += 1;

                        sprOSSI_Sheet1.Cells[iTRow, 0].Value = OthersGrossDtl.SourceDescription;
                        sprOSSI_Sheet1.Cells[iTRow, 1].Text = Convert.ToString(OthersGrossDtl.SourceAmount);
                    }
                }

                // The pass-through special-rate total is shown as is. Its details follow the same
                // append-after-existing-data pattern in sprOSPTI, so the iTRow reset here is
                // replaced by the recomputed index on the first pass.
                txtOS_SI_PassIncome.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate));
                iTRow = 0;
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls))
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson PTIOthersGrossDtl in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls)
                    {
                        iTRow = Convert.ToInt16(sprOSPTI_Sheet1.NonEmptyRowCount);

                        if (iTRow < 0)
                            iTRow = 0;

                        if (iTRow >= sprOSPTI_Sheet1.RowCount - 1)
                            sprOSPTI_Sheet1.RowCount += 1;

                        sprOSPTI_Sheet1.Cells[iTRow, 0].Value = PTIOthersGrossDtl.SourceDescription;
                        sprOSPTI_Sheet1.Cells[iTRow, 1].Text = Convert.ToString(PTIOthersGrossDtl.SourceAmount);
                    }
                }

                // The DTAA total needs only IncChargblSplRateOS; the country-wise details below
                // additionally need its NRIOsDTAA child.
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS))
                {
                    txtDTAA.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs));
                }
                iTRow = 0;
                // The && short-circuits, so NRIOsDTAA is read only when its parent exists. The
                // NRIDTAADtlsSchOS collection itself is not checked and must be non-null here.
                if (!Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS) && !Information.IsNothing(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson NRIDTAADtlsSchOSDtl in ITR5.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                    {
                        // Rows are written from 0 with the same grow-before-the-last-row rule as
                        // the other-income grid. Earlier rows are overwritten, and rows beyond the
                        // last detail are left untouched.
                        if (iTRow >= sprOS2_Sheet1.RowCount - 1)
                            sprOS2_Sheet1.RowCount += 1;

                        // Each treaty entry fills ten columns. Numeric fields go through
                        // Convert.ToString into Text, and string fields are assigned as they are.
                        sprOS2_Sheet1.Cells[iTRow, 0].Text = Convert.ToString(NRIDTAADtlsSchOSDtl.DTAAamt);
                        sprOS2_Sheet1.Cells[iTRow, 1].Text = NRIDTAADtlsSchOSDtl.NatureOfIncome;
                        sprOS2_Sheet1.Cells[iTRow, 2].Text = NRIDTAADtlsSchOSDtl.CountryName;
                        sprOS2_Sheet1.Cells[iTRow, 3].Text = NRIDTAADtlsSchOSDtl.CountryCodeExcludingIndia;
                        sprOS2_Sheet1.Cells[iTRow, 4].Text = Convert.ToString(NRIDTAADtlsSchOSDtl.DTAAarticle);
                        sprOS2_Sheet1.Cells[iTRow, 5].Text = Convert.ToString(NRIDTAADtlsSchOSDtl.RateAsPerTreaty);
                        sprOS2_Sheet1.Cells[iTRow, 6].Text = NRIDTAADtlsSchOSDtl.TaxRescertifiedFlag;
                        // Column 7 is the one column set through Value, so it receives the raw
                        // ItemNoincl object rather than a string.
                        sprOS2_Sheet1.Cells[iTRow, 7].Value = NRIDTAADtlsSchOSDtl.ItemNoincl;
                        sprOS2_Sheet1.Cells[iTRow, 8].Text = Convert.ToString(NRIDTAADtlsSchOSDtl.RateAsPerITAct);
                        sprOS2_Sheet1.Cells[iTRow, 9].Text = Convert.ToString(NRIDTAADtlsSchOSDtl.ApplicableRate);
                        iTRow += 1;
                    }
                }

                // Section 57 expenses, depreciation and their total are shown as separate figures;
                // the total is taken from the JSON, not added up here.
                txtExpensesSec57.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses));
                txtDepreciationSec57.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation));
                txtTotalSec57.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions));

                txtOSDed58.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58));
                txtOSDed59.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59));

                // BalanceNoRaceHorse and TotOthSrcNoRaceHorse come from different levels of
                // ScheduleOS and fill two separate boxes; neither is derived from the other here.
                txtIncomeFrmOthSrc.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse));

                // TotOthSrcNoRaceHorse sits directly on ScheduleOS, so it is shown even though it
                // is read after the IncOthThanOwnRaceHorse figures.
                txtOtherIncomeOthSource.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.TotOthSrcNoRaceHorse));

                // The race-horse figures come from IncFromOwnHorse, which has no null test of its
                // own.
                txtReceiptRaceHorse.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.Receipts));
                txtDeductionSec57RaceHorse.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.DeductSec57));
                txtOSDed58RaceHor.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58));
                txtOSDed59RaceHor.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59));
                txtBalanceRaceHorseIncome.Text = Convert.ToString(Conversion.Val(ITR5.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse));

                // Each accrual row of sprOSAccruDtls is filled only when its income object exists;
                // an absent object leaves that row as it was. DateRange inside a present object is
                // read without a check.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.IncFrmLottery))
                {
                    // Columns 1 to 5 take the five DateRange buckets in the order written here,
                    // from Upto15Of6 to Up16Of3To31Of3. The VB Conversions.ToString formats each
                    // value for the cell text.
                    sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
                }

                // Row 1 takes IncFrmOnGames with the same five-column layout as row 0.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.IncFrmOnGames))
                {
                    sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
                }

                // Rows 2 to 8 repeat the pattern for the dividend objects, one row each, in the
                // order they are checked here. The hard-coded row number is the only link between
                // each object and its place in the grid.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115BBDA))
                {
                    sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
                }

                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115A1ai))
                {
                    sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
                }

                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115A1aA))
                {
                    sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
                }

                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115AC))
                {
                    sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
                }

                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115AD1iDiv))
                {
                    sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1iDiv.DateRange.Up16Of3To31Of3);
                }

                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.DividendIncUs115AD1IBd))
                {
                    sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendIncUs115AD1IBd.DateRange.Up16Of3To31Of3);
                }

                // The last fixed row, 8, takes DividendDTAA. The sheet therefore needs at least
                // nine rows and six columns for these fixed writes, because nothing here resizes
                // it.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR5.ScheduleOS.DividendDTAA))
                {
                    sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                    sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                    sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                    sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                    sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR5.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
                }
            }
        }
    }
}
