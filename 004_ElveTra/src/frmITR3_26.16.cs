/*
 * Builds the ScheduleOS section of an ITR3 return object from this form's text boxes and FarPoint
 * Spread grids. It replaces whatever ScheduleOS the object held before. Each amount is read the
 * same way: Conversion.Val parses the text or cell, Math.Round rounds it and a cast stores it as
 * long. Repeating entries come from grids, read from row 0 to NonEmptyRowCount - 1. Those lists
 * are created only when their grid has rows or a guard holds, so an absent list stays null. Totals
 * and balances are copied from their own boxes, not summed here, so they are only as current as
 * those boxes.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.Pdf;
using ElveTra;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// Takes the return object by reference and writes only into its ScheduleOS member; it
        /// returns nothing and changes no control. The one side effect outside ITR3 is the counter
        /// i used in the 89A loop.
        /// </summary>
        private void GenerateScheduleOS(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // A fresh ScheduleOS and IncOthThanOwnRaceHorse are assigned on every call. Calling
            // this twice therefore rebuilds the section rather than appending grid rows a second
            // time, and every list below starts empty or null.
            ITR3.ScheduleOS = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson();
            // Conversion.Val reads the leading number and stops at the first character it cannot
            // use. So "1500" gives 1500, an empty box gives 0 and "1,500" gives 1. Math.Round on a
            // double rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4, before the cast to
            // long. Every long amount in this method goes through these same three steps.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round((double)Conversion.Val(txtOtherGrossIncome.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round((double)Conversion.Val(txtDividendsIncome.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round((double)Conversion.Val(txtDividendOthThan22e.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round((double)Conversion.Val(txtDividend22e.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = (long)Math.Round((double)Conversion.Val(txtDividend22f.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round((double)Conversion.Val(txtInterestIncome.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round((double)Conversion.Val(txtOSbnksaving.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round((double)Conversion.Val(txtOSTermDeposit.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round((double)Conversion.Val(txtOSTaxRefund.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round((double)Conversion.Val(txtOSPassInc.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = (long)Math.Round((double)Conversion.Val(txtIntrstSec10XIFirstProviso.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = (long)Math.Round((double)Conversion.Val(txtIntrstSec10XISecondProviso.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = (long)Math.Round((double)Conversion.Val(txtIntrstSec10XIIFirstProviso.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = (long)Math.Round((double)Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round((double)Conversion.Val(txtOSotherinterest.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round((double)Conversion.Val(txtRentalIncome.Text));
            // Tot562x and the four property amounts after it each come from their own box. Nothing
            // here checks that the parts add up to the total.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round((double)Conversion.Val(txtTot562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round((double)Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round((double)Conversion.Val(txtimmovpropwithoutcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round((double)Conversion.Val(txtimmovpropinadeqcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round((double)Conversion.Val(txtanyotherpropwithoutcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round((double)Conversion.Val(txtanyotherpropinadeqcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = (long)Math.Round((double)Conversion.Val(txtFamilyPension.Text));
            // Income Notified 89A
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = (long)Math.Round((double)Conversion.Val(txtOSNotified89A.Text));
            // The single | evaluates both sides, and either a positive box amount or any grid row
            // creates the list. With the box at 5000 and an empty grid, the list is created but
            // stays empty. With the box at 0 or negative and no grid rows, IncomeNotified89ATypeOS
            // stays null.
            if (Conversion.Val(txtOSNotified89A.Text) > 0d | sprOS89A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.IncomeNotified89ATypeJson>();
                // loopTo is NonEmptyRowCount - 1, so three filled rows give indices 0, 1 and 2.
                // With no rows it is -1 and the loop body never runs.
                int loopTo = sprOS89A_Sheet1.NonEmptyRowCount - 1;
                // The counter i is not declared in this method, so it is a member of the form
                // rather than a local. After the loop it holds the row count, for example 3 for
                // three rows, and any other code reading i sees that value.
                for (i = 0; i <= loopTo; i++)
                {
                    var IncomeNotified89ATypeOSJSon = new BriteRex.API21.ITR3_26MainJson.ITRJSon.IncomeNotified89ATypeJson();
                    // Only text containing a hyphen sets the country code. The code is the trimmed
                    // part before the first hyphen, so "AB - Name" gives "AB". Text without a
                    // hyphen leaves NOT89ACountrycode at its default while the amount is still
                    // filled in.
                    if (sprOS89A_Sheet1.Cells[i, 0].Text.Contains("-"))
                    {
                        IncomeNotified89ATypeOSJSon.NOT89ACountrycode = Strings.Trim(sprOS89A_Sheet1.Cells[i, 0].Text.Split('-')[0]);
                    }

                    // The amount column is read through Value rather than Text, so the cell's
                    // stored value is parsed instead of its formatted display.
                    IncomeNotified89ATypeOSJSon.NOT89AAmount = (long)Math.Round((double)Conversion.Val(sprOS89A_Sheet1.Cells[i, 1].Value));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(IncomeNotified89ATypeOSJSon);
                }
            }

            // The remaining 89A amounts, the prior-year figures and the section 56(2) sums are
            // single boxes, each stored as-is with no cross-check.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = (long)Math.Round((double)Conversion.Val(txtOSOthNotified89A.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = (long)Math.Round((double)Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (long)Math.Round((double)Conversion.Val(txtBussTrust56xii.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = (long)Math.Round((double)Conversion.Val(txtLifeIsur56xiii.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round((double)Conversion.Val(txtOSOthers.Text));
            // OthersInc and its list exist only when the grid has rows. AnyOtherIncome above is
            // always set, even when OthersInc stays null.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR3_26MainJson.ITRJSon.OthersIncJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.OthersIncJson.OthersIncDtlsJson>();
                // The row count is narrowed to short and the counter j is a short local, advanced
                // through a cast. Unlike i, j does not touch form state. A short holds indices up
                // to 32767.
                short loopTo1 = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0, loopTo2 = loopTo1; j <= loopTo2; j = (short)(j + 1))
                {
                    var OthersIncDtls = new BriteRex.API21.ITR3_26MainJson.ITRJSon.OthersIncJson.OthersIncDtlsJson();
                    // The nature of income is taken from the cell's Text without trimming, while
                    // the DTAA nature column below is trimmed.
                    OthersIncDtls.OthNatOfInc = sprOSOther_Sheet1.Cells[j, 0].Text;
                    OthersIncDtls.OthAmount = (long)Math.Round((double)Conversion.Val(sprOSOther_Sheet1.Cells[j, 1].Value));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OthersIncDtls);
                }
            }

            // The special-rate total and the lottery, online-game and 115BBE amounts each come
            // from separate boxes; none is derived from another here.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round((double)Conversion.Val(txtOSTotSI.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round((double)Conversion.Val(txtWinningFromLotteries.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (long)Math.Round((double)Conversion.Val(txtWinningonlinegame.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round((double)Conversion.Val(txtOSTot115BBE.Text));
            // The amounts under sections 68 to 69D are copied directly, one box per field, and
            // default to 0 when a box is empty.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round((double)Conversion.Val(txtOS68.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round((double)Conversion.Val(txtOS69.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round((double)Conversion.Val(txtOS69A.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round((double)Conversion.Val(txtOS69B.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round((double)Conversion.Val(txtOS69C.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round((double)Conversion.Val(txtOS69D.Text));
            // TaxAccumulatedBalRecPF is always created, but its details list only when the guard
            // below holds. With both boxes at zero, the object carries zero totals and a null
            // list.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();
            // !(x == 0d) is true for negative values too, so a tax box of -100 still creates an
            // entry. At most one details entry is ever added, built from the single set of PF
            // boxes.
            if (!(Conversion.Val(txtOSPFTax.Text) == 0d) | !(Conversion.Val(txtOSPFIncome.Text) == 0d))
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
                var taxAccmltdBalRecPFDtlsJson = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
                // The assessment year is the combo box text as shown; it is not validated here.
                taxAccmltdBalRecPFDtlsJson.AssessmentYear = cboOSPFAY.Text;
                taxAccmltdBalRecPFDtlsJson.IncomeBenefit = (long)Math.Round((double)Conversion.Val(txtOSPFIncome.Text));
                taxAccmltdBalRecPFDtlsJson.TaxBenefit = (long)Math.Round((double)Conversion.Val(txtOSPFTax.Text));
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(taxAccmltdBalRecPFDtlsJson);
            }

            // The totals read the same boxes as the single details entry. With income 2000 and tax
            // 600, both the entry and the totals carry 2000 and 600. The totals are written even
            // when the list was not created.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = (long)Math.Round((double)Conversion.Val(txtOSPFIncome.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = (long)Math.Round((double)Conversion.Val(txtOSPFTax.Text));

            // OthersGross comes from txtIncChrgAtSpecialRate, while IncChargeableSpecialRates
            // above comes from txtOSTotSI. Each field is tied to its own box.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round((double)Conversion.Val(txtIncChrgAtSpecialRate.Text));
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                short loopTo3 = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0, loopTo4 = loopTo3; j <= loopTo4; j = (short)(j + 1))
                {
                    var OthersGrossDtls = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    // The description is converted from the cell's Value with
                    // Conversions.ToString. The amount is parsed by Val from column 1 of the same
                    // row.
                    OthersGrossDtls.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[j, 0].Value);
                    OthersGrossDtls.SourceAmount = (long)Math.Round((double)Conversion.Val(sprOSSI_Sheet1.Cells[j, 1].Value));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OthersGrossDtls);
                }
            }

            // The pass-through special-rate amount and the DTAA total are scalar fields, set
            // whether or not the DTAA grid has rows.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round((double)Conversion.Val(txtOS_SI_PassIncome.Text));
            // IncChargblSplRateOS is always created so that TotalAmtTaxUsDTAASchOs can be set.
            // NRIOsDTAA and its list are created only when the DTAA grid has rows.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)Math.Round((double)Conversion.Val(txtDTAA.Text));
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                short loopTo5 = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0, loopTo6 = loopTo5; j <= loopTo6; j = (short)(j + 1))
                {
                    // Grid columns 0 to 9 map in order to these fields: amount, nature of income,
                    // country name, country code, article, treaty rate, certificate flag, item
                    // number, Act rate and applicable rate.
                    var DTAADtlsOSJSon = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                    DTAADtlsOSJSon.DTAAamt = (long)Math.Round((double)Conversion.Val(sprOS2_Sheet1.Cells[j, 0].Value));
                    DTAADtlsOSJSon.NatureOfIncome = sprOS2_Sheet1.Cells[j, 1].Text.Trim();
                    DTAADtlsOSJSon.CountryName = sprOS2_Sheet1.Cells[j, 2].Text;
                    DTAADtlsOSJSon.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[j, 3].Text;
                    DTAADtlsOSJSon.DTAAarticle = sprOS2_Sheet1.Cells[j, 4].Text;
                    // Rates stay double and are rounded to two decimals rather than cast to long,
                    // so 15.256 becomes 15.26.
                    DTAADtlsOSJSon.RateAsPerTreaty = Math.Round((double)Conversion.Val(sprOS2_Sheet1.Cells[j, 5].Value), 2);
                    // The ?? "" makes a null Text count as empty. The flag is then either "" or
                    // the first character of the text, so "Yes" gives "Y".
                    if ((sprOS2_Sheet1.Cells[j, 6].Text ?? "") != "")
                    {
                        DTAADtlsOSJSon.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[j, 6].Text, 1);
                    }
                    else
                    {
                        DTAADtlsOSJSon.TaxRescertifiedFlag = "";
                    }

                    if ((sprOS2_Sheet1.Cells[j, 7].Text ?? "") != "")
                    {
                        // The emptiness test uses Text, but the stored item number is Value
                        // converted with Conversions.ToString. It therefore reflects the
                        // underlying value rather than the displayed format.
                        DTAADtlsOSJSon.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[j, 7].Value);
                    }
                    else
                    {
                        DTAADtlsOSJSon.ItemNoincl = "";
                    }

                    // The Act rate and applicable rate use the same two-decimal rounding as the
                    // treaty rate. ApplicableRate is read from column 9, not chosen here between
                    // the other two rates.
                    DTAADtlsOSJSon.RateAsPerITAct = Math.Round((double)Conversion.Val(sprOS2_Sheet1.Cells[j, 8].Value), 2);
                    DTAADtlsOSJSon.ApplicableRate = Math.Round((double)Conversion.Val(sprOS2_Sheet1.Cells[j, 9].Value), 2);
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(DTAADtlsOSJSon);
                }
            }

            // TotDeductions is read from its own box, not summed from Expenses, IntExp57,
            // UsrIntExp57, DeductionUs57iia and Depreciation. Changing one part without refreshing
            // txtTotalSec57 leaves the total out of step.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.DeductionsJSon();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round((double)Conversion.Val(txtExpensesSec57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (long)Math.Round((double)Conversion.Val(txtIntExp57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (long)Math.Round((double)Conversion.Val(txtUsrIntExp57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = (long)Math.Round((double)Conversion.Val(txtDeductionUs57iia.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round((double)Conversion.Val(txtDepreciationSec57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round((double)Conversion.Val(txtTotalSec57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round((double)Conversion.Val(txtOSDed58.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round((double)Conversion.Val(txtOSDed59.Text));
            // The 89A relief and BalanceNoRaceHorse are taken from boxes the form has already
            // computed. No arithmetic links them to the gross amounts and deductions set above.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = (long)Math.Round((double)Conversion.Val(txtIncreliefus89AOS.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round((double)Conversion.Val(txtIncomeFrmOthSrc.Text));
            ITR3.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round((double)Conversion.Val(txtOtherIncomeOthSource.Text));
            // The race horse block is always created. Its fields are 0 when the boxes are empty,
            // and BalanceOwnRaceHorse is copied rather than computed as receipts less deductions.
            ITR3.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncFromOwnHorseJson();
            ITR3.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round((double)Conversion.Val(txtReceiptRaceHorse.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round((double)Conversion.Val(txtDeductionSec57RaceHorse.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round((double)Conversion.Val(txtOSDed58RaceHor.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round((double)Conversion.Val(txtOSDed59RaceHor.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round((double)Conversion.Val(txtBalanceRaceHorseIncome.Text));
            // IncChargeable is read from txtOtherSourceIncome. It is not the sum of
            // TotOthSrcNoRaceHorse and BalanceOwnRaceHorse computed here.
            ITR3.ScheduleOS.IncChargeable = (long)Math.Round((double)Conversion.Val(txtOtherSourceIncome.Text));
            ITR3.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115BBDAJson();
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            // The accrual grid has a fixed layout. Row r maps to one income category, rows 0
            // through 10, and columns 1 to 5 map to the five date periods; column 0 is never read.
            // These rows are read by index, not limited by NonEmptyRowCount, so the grid must hold
            // at least eleven rows.
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
            ITR3.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncFrmLotteryJson();
            ITR3.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115A1aiJson();
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));
            ITR3.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115ACJson();
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115ACAJson();
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115AD1iJson();
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));
            ITR3.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.DividendDTAAJSon();
            ITR3.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));
            ITR3.ScheduleOS.NOT89A = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.NOT89AJson();
            ITR3.ScheduleOS.NOT89A.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));
            ITR3.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.IncFrmOnGamesJson();
            // IncFrmOnGames uses DateRangeTypeJson rather than the OS variant. That type's second
            // field is Upto15Of9, so column 2 of row 8 fills Upto15Of9 instead of Up16Of6To15Of9.
            ITR3.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeJson();
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115A1aAJson();
            // Row 9 also uses DateRangeTypeJson, so its column 2 lands in Upto15Of9, matching the
            // online games row above.
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeJson();
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value));
            // Row 10 is the last accrual row read and returns to the OS date-range type, with
            // column 2 feeding Up16Of6To15Of9 like rows 0 to 7.
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii = new BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115BBDAaiiiJson();
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new BriteRex.API21.ITR3_26MainJson.ITRJSon.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = (long)Math.Round((double)Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 5].Value));
        }
    }
}
