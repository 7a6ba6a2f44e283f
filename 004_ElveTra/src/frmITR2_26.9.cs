/*
 * Builds the other-sources schedule of an ITR2 return object from the form's text boxes and
 * FarPoint spreadsheet grids, ready for JSON serialisation. Each scalar figure is parsed from its
 * control with Conversion.Val and rounded to a whole long. Each grid is walked row by row into a
 * list, and a list is created only when its grid has rows. The schedule is built from scratch on
 * every call, so earlier content is discarded. The totals it writes are copied from the form, so
 * they match the details only if the form's own calculations have already run.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR2_26MainJson.ITRJson;
using FarPoint.Win.Spread;
using System.Runtime.CompilerServices;
using BriteRex.API21;
using ElvaTec;
using System.Linq;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.IO.Compression;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes the return object by ref so that the new ScheduleOS is visible to the caller
        /// whether ITR2Json is a class or a struct. The method only reads controls and writes into
        /// ITR2. It has no return value and shows no messages.
        /// </summary>
        private void GenerateScheduleOS(ref ITR2Json ITR2)
        {
            // Replaces any earlier schedule, so calling the method twice rebuilds the lists
            // instead of appending duplicate rows. Everything below depends on this and the next
            // line creating the parent objects before their fields are set.
            ITR2.ScheduleOS = new ScheduleOSJson();
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse = new ScheduleOSJson.IncOthThanOwnRaceHorseJson();
            // The pattern used throughout: Val reads the leading numeric part of the text and
            // returns 0 for empty or non-numeric text. Math.Round then uses banker's rounding
            // before the cast. For example, "" gives 0, "1,234" gives 1 because Val stops at the
            // comma, "2.5" gives 2 and "3.5" gives 4.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(txtDividendsIncome.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(txtDividend22e.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = (long)Math.Round(Conversion.Val(txtDividend22f.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(txtInterestIncome.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(txtOSbnksaving.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(txtOSTermDeposit.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(txtOSTaxRefund.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(txtOSPassInc.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIFirstProviso.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XISecondProviso.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(txtOSotherinterest.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(txtRentalIncome.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(txtTot562x.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = (long)Math.Round(Conversion.Val(txtFamilyPension.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = (long)Math.Round(Conversion.Val(txtOSNotified89A.Text));
            // The non-short-circuit | evaluates both sides. The list is created when either the
            // amount box is positive or the grid has rows, so a positive amount with an empty grid
            // yields an empty list rather than null.
            if ((Conversion.Val(txtOSNotified89A.Text) > 0) | sprOS89A_Sheet1.NonEmptyRowCount > 0)
            {
                // When neither condition holds, the country-wise list stays null, while the
                // IncomeNotified89AOS amount above is still written.
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<IncomeNotified89ATypeJson>();
                // The checked subtraction computes the last row index. With 0 non-empty rows,
                // loopTo is -1 and the loop body never runs.
                for (int i = 0, loopTo = checked(sprOS89A_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    var IncomeNotified89ATypeObj = new IncomeNotified89ATypeJson();
                    // Cells whose text has no dash leave the country code unset for that row, but
                    // the row's amount is still added.
                    if (sprOS89A_Sheet1.Cells[i, 0].Text.Contains("-")) // for JSON  Pick only country code
                    {
                        // Keeps only the trimmed text before the first dash. For example, "AB -
                        // Some Country" becomes "AB".
                        IncomeNotified89ATypeObj.NOT89ACountrycode = Strings.Trim(sprOS89A_Sheet1.Cells[i, 0].Text.Split('-')[0]);
                    }

                    // The amount comes from the cell's Value rather than its displayed Text, so
                    // grid formatting such as separators does not reach Val.
                    IncomeNotified89ATypeObj.NOT89AAmount = (long)Math.Round(Conversion.Val(sprOS89A_Sheet1.Cells[i, 1].Value));

                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(IncomeNotified89ATypeObj);
                }
            }
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = (long)Math.Round(Conversion.Val(txtOSOthNotified89A.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = (long)Math.Round(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(txtOSOthers.Text));
            // OthersInc is left null when the grid is empty. The AnyOtherIncome total above is
            // written either way.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
                // The Double conversions compare the same integers, so rows 0 through
                // NonEmptyRowCount - 1 are read, as in the loop above.
                for (var r = 0; Conversions.ToDouble(r) <= Conversions.ToDouble(sprOSOther_Sheet1.NonEmptyRowCount - 1); r++)
                {
                    var OthersIncObj = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
                    // The nature of income is taken from the cell's displayed Text, while the
                    // amount on the next line is taken from Value.
                    OthersIncObj.OthNatOfInc = (string)Conversions.ToString(sprOSOther_Sheet1.Cells[r, 0].Text);
                    OthersIncObj.OthAmount = (long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[r, 1].Value));
                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OthersIncObj);
                }
            }
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round(Conversion.Val(txtOSTotSI.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (long)Math.Round(Conversion.Val(txtWinningonlinegame.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round(Conversion.Val(txtOSTot115BBE.Text));

            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round(Conversion.Val(txtOS68.Text));

            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round(Conversion.Val(txtOS69.Text));

            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (long)Math.Round(Conversion.Val(txtSec562XII.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = (long)Math.Round(Conversion.Val(txtSec562XIII.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round(Conversion.Val(txtOS69A.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round(Conversion.Val(txtOS69B.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round(Conversion.Val(txtOS69C.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round(Conversion.Val(txtOS69D.Text));

            // The PF container is always created, even when no detail row follows, so the two
            // totals below always have a parent object to hold them.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();
            // A single detail row is added when either the tax or the income box is non-zero. Both
            // sides are evaluated because | is used.
            if (Conversion.Val(txtOSPFTax.Text) != 0 | Conversion.Val(txtOSPFIncome.Text) != 0)
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
                var TaxAccmltdBalRecPFDtlsObj = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
                // The assessment year is copied as raw text without parsing or trimming.
                TaxAccmltdBalRecPFDtlsObj.AssessmentYear = txtOSPFAY.Text;
                TaxAccmltdBalRecPFDtlsObj.IncomeBenefit = (long)Math.Round(Conversion.Val(txtOSPFIncome.Text));
                TaxAccmltdBalRecPFDtlsObj.TaxBenefit = (long)Math.Round(Conversion.Val(txtOSPFTax.Text));
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(TaxAccmltdBalRecPFDtlsObj);
            }

            // The totals repeat the same two boxes used for the only detail row, so the totals
            // equal that row. When both are zero, the totals are 0 and there are no details.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = (long)Math.Round(Conversion.Val(txtOSPFIncome.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = (long)Math.Round(Conversion.Val(txtOSPFTax.Text));
            // OthersGross is read from its own text box and is not recomputed from the grid rows
            // below.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));
            // The special-rate source list exists only when the grid has rows, and each row
            // contributes a description from column 0 and an amount from column 1.
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                for (var r = 0; Conversions.ToDouble(r) <= Conversions.ToDouble(sprOSSI_Sheet1.NonEmptyRowCount - 1); r++)
                {
                    var OthersGrossDtlsObj = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    // The description is converted from the cell's Value, unlike the OthersInc
                    // loop, which reads Text.
                    OthersGrossDtlsObj.SourceDescription = (string)Conversions.ToString(sprOSSI_Sheet1.Cells[r, 0].Value);
                    OthersGrossDtlsObj.SourceAmount = (long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[r, 1].Value));
                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OthersGrossDtlsObj);
                }
            }

            // The pass-through special-rate total is copied from its box. The grid that follows
            // supplies the per-source breakdown in the same two-column layout as the loop above.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));
            if (sprOSPTISI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson>();
                for (var r = 0; Conversions.ToDouble(r) <= Conversions.ToDouble(sprOSPTISI_Sheet1.NonEmptyRowCount - 1); r++)
                {
                    var PTIOthersGrossDtlsObj = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.PTIOthersGrossDtlsJson();
                    PTIOthersGrossDtlsObj.SourceDescription = (string)Conversions.ToString(sprOSPTISI_Sheet1.Cells[r, 0].Value);
                    PTIOthersGrossDtlsObj.SourceAmount = (long)Math.Round(Conversion.Val(sprOSPTISI_Sheet1.Cells[r, 1].Value));
                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls.Add(PTIOthersGrossDtlsObj);
                }
            }

            // The DTAA container is always created so that its total can be set. The NRIOsDTAA
            // details inside it stay null when the grid is empty.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
            // The DTAA total is taken from the text box, not summed from the grid rows.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)Math.Round(Conversion.Val(txtDTAA.Text));
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                // The loop counter is Int16, and Convert.ToInt16 throws OverflowException when the
                // last row index exceeds 32767. Columns 0 to 9 of each row map, in order, to the
                // ten fields set below.
                for (Int16 r = 0, loopTo3 = Convert.ToInt16(sprOS2_Sheet1.NonEmptyRowCount - 1); r <= loopTo3; r += 1)
                {
                    var NRIDTAADtlsSchOSObj = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                    NRIDTAADtlsSchOSObj.DTAAamt = (long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[r, 0].Value));
                    // The nature of income is trimmed, but the country name, code and article on
                    // the next lines are copied exactly as displayed.
                    NRIDTAADtlsSchOSObj.NatureOfIncome = Strings.Trim(sprOS2_Sheet1.Cells[r, 1].Text);
                    NRIDTAADtlsSchOSObj.CountryName = sprOS2_Sheet1.Cells[r, 2].Text;
                    NRIDTAADtlsSchOSObj.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[r, 3].Text;
                    NRIDTAADtlsSchOSObj.DTAAarticle = sprOS2_Sheet1.Cells[r, 4].Text;
                    // Treaty rates keep two decimals and are not converted to long, unlike the
                    // amounts. For example, a cell value of 12.345 gives 12.34 under banker's
                    // rounding of the double.
                    NRIDTAADtlsSchOSObj.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[r, 5].Value), 2);
                    // CompareString with false is a binary comparison against the empty string, so
                    // any non-empty text, including a single space, counts as filled.
                    if (Operators.CompareString(sprOS2_Sheet1.Cells[r, 6].Text, "", false) != 0)
                    {
                        // Only the first character of the displayed text is stored. For example, a
                        // cell showing "Yes" produces "Y".
                        NRIDTAADtlsSchOSObj.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[r, 6].Text, 1);
                    }
                    else
                    {
                        // Empty cells give an explicit empty string rather than null, so the
                        // property is always present on each row.
                        NRIDTAADtlsSchOSObj.TaxRescertifiedFlag = "";
                    }

                    if (Operators.CompareString(sprOS2_Sheet1.Cells[r, 7].Text, "", false) != 0)
                    {
                        // The item number is taken from the cell Value, but only when the
                        // displayed Text is non-empty. Otherwise it is stored as an empty string.
                        NRIDTAADtlsSchOSObj.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[r, 7].Value);
                    }
                    else
                    {
                        NRIDTAADtlsSchOSObj.ItemNoincl = "";
                    }

                    // The Act rate in column 8 and the applicable rate in column 9 are rounded to
                    // two decimals in the same way as the treaty rate.
                    NRIDTAADtlsSchOSObj.RateAsPerITAct = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[r, 8].Value), 2);
                    NRIDTAADtlsSchOSObj.ApplicableRate = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[r, 9].Value), 2);
                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(NRIDTAADtlsSchOSObj);
                }
            }

            // Each deduction component and the total are read independently. TotDeductions is not
            // the sum of the five fields above it unless the form has already made it so.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(txtExpensesSec57.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (long)Math.Round(Conversion.Val(txtUsrIntExp57.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (long)Math.Round(Conversion.Val(txtIntExp57.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(txtDeductionUs57iia.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(txtDepreciationSec57.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(txtTotalSec57.Text));
            // These two adjustments belong to the non-race-horse part. The race-horse part sets
            // its own pair from separate boxes further down.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58.Text));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59.Text));
            // The balances and overall totals on this and the next line are copied from the form's
            // computed boxes, not derived here.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));
            ITR2.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));
            // The race-horse object is created fresh here. Its receipts, deductions and balance
            // come from dedicated boxes.
            ITR2.ScheduleOS.IncFromOwnHorse = new ScheduleOSJson.IncFromOwnHorseJson();
            ITR2.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
            ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));
            ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
            ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));
            // The 89A relief figure is written to the non-race-horse object. Its position among
            // the race-horse lines does not matter because that object already exists.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = (long)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));
            ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            // The chargeable income for the whole schedule is again a copied form value. It is not
            // computed from the two balances above.
            ITR2.ScheduleOS.IncChargeable = (long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text));
            // From here on, the accrual grid is read at fixed positions. Row 0 is lottery income,
            // and columns 1 to 5 fill the five date-range buckets in order. Column 0 is never
            // read.
            ITR2.ScheduleOS.IncFrmLottery = new DateRangeTypeJson();
            ITR2.ScheduleOS.IncFrmLottery.DateRange = new DateRangeTypeJson.DateRangeJson();
            // Each bucket uses the same Val, round and long pattern on the cell Value, so an empty
            // cell gives 0.
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
            // Row 1 of the accrual grid holds the online-game figures, laid out in the same five
            // columns as row 0.
            ITR2.ScheduleOS.IncFrmOnGames = new DateRangeTypeJson();
            ITR2.ScheduleOS.IncFrmOnGames.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
            // Rows 2 through 8 fill the dividend categories in order, starting with 115BBDA here.
            // Every category gets a fresh DateRangeTypeJson with its own DateRange.
            ITR2.ScheduleOS.DividendIncUs115BBDA = new DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));
            // Row 3 maps to 115A1ai. Moving a row in the grid would shift every category below it,
            // because the indices are fixed.
            ITR2.ScheduleOS.DividendIncUs115A1ai = new DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
            ITR2.ScheduleOS.DividendIncUs115A1aA = new DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));
            // Rows 5 and 6 map to 115AC and 115ACA. The five columns always follow the same bucket
            // order.
            ITR2.ScheduleOS.DividendIncUs115AC = new DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));
            ITR2.ScheduleOS.DividendIncUs115ACA = new DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));
            // Row 7 maps to 115AD1i and row 8 to DividendDTAA.
            ITR2.ScheduleOS.DividendIncUs115AD1i = new DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));
            ITR2.ScheduleOS.DividendDTAA = new DateRangeTypeJson();
            ITR2.ScheduleOS.DividendDTAA.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
            ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
            ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
            ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
            ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));
            // Row 9 supplies the 89A notified-income accruals.
            ITR2.ScheduleOS.NOT89A = new DateRangeTypeJson();
            ITR2.ScheduleOS.NOT89A.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value));
            ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value));
            ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value));
            ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value));
            ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value));
            // Row 10 is the last row read. The grid therefore needs at least 11 rows and 6
            // columns, and row counts are not checked anywhere in this section.
            ITR2.ScheduleOS.DividendIncUs115BBDAaiii = new DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 1].Value));
            ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 2].Value));
            ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 3].Value));
            ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 4].Value));
            ITR2.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 5].Value));
        }
    }
}
