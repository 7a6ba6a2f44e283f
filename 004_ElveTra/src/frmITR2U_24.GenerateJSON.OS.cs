/*
 * Copies the "other sources" income schedule (Schedule OS) of an ITR2 return object from this
 * form's text boxes and spreadsheet grids. A single method reads each control, turns its text or
 * cell value into a whole number or a two-decimal rate, and places it in a freshly built
 * ScheduleOS tree. Grids with a variable number of rows become lists of detail objects, and a
 * fixed ten-row accrual grid becomes ten five-bucket date-range groups. No totals are calculated
 * here: every subtotal is read from a control, so the form's own calculations must run before this
 * method is called.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra 
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds ITR2.ScheduleOS from the current control values and assigns it to the passed
        /// return object. The method has no return value; its output is the new object graph hung
        /// on ITR2. Controls are read top to bottom with no validation, and each amount goes
        /// through the same Val, Round and ToInt64 chain.
        /// </summary>
        private void GenerateScheduleOS(ref BriteRex.API21.ITR2U_24MainJson.ITRJson.ITR2Json ITR2)
        {
            // A new ScheduleOS is assigned on every call, so values left over from an earlier call
            // are dropped rather than merged.
            ITR2.ScheduleOS = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson();
            // Every nested object must be created before its fields are set; assigning a field on
            // a null parent would throw NullReferenceException.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson();
            // Val reads only the leading numeric part of the text, so "1500" gives 1500, "1,500"
            // gives 1 because Val stops at the comma, and empty text gives 0. Math.Round then
            // rounds to the nearest even whole number on a tie, so 2.5 becomes 2 and 3.5 becomes
            // 4. ToInt64 throws OverflowException for values outside the long range.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = Convert.ToInt64(Math.Round(Conversion.Val(txtOtherGrossIncome.Text)));
            // The gross dividend and its two component boxes are copied separately. Nothing here
            // checks that the components add up to the gross figure.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = Convert.ToInt64(Math.Round(Conversion.Val(txtDividendsIncome.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = Convert.ToInt64(Math.Round(Conversion.Val(txtDividendOthThan22e.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = Convert.ToInt64(Math.Round(Conversion.Val(txtDividend22e.Text)));
            // Interest follows the same pattern: InterestGross comes from its own box, and the
            // breakdown fields below are copied on their own without being summed here.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = Convert.ToInt64(Math.Round(Conversion.Val(txtInterestIncome.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = Convert.ToInt64(Math.Round(Conversion.Val(txtOSbnksaving.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSTermDeposit.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = Convert.ToInt64(Math.Round(Conversion.Val(txtOSTaxRefund.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPassInc.Text)));
            // The four proviso interest fields each map to a dedicated text box, one box per JSON
            // field.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = Convert.ToInt64(Math.Round(Conversion.Val(txtIntrstSec10XIFirstProviso.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = Convert.ToInt64(Math.Round(Conversion.Val(txtIntrstSec10XISecondProviso.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = Convert.ToInt64(Math.Round(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = Convert.ToInt64(Math.Round(Conversion.Val(txtIntrstSec10XIISecondProviso.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = Convert.ToInt64(Math.Round(Conversion.Val(txtOSotherinterest.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = Convert.ToInt64(Math.Round(Conversion.Val(txtRentalIncome.Text)));
            // Tot562x is copied as displayed in txtTot562x. The five 562x detail fields below are
            // not added together to produce it.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = Convert.ToInt64(Math.Round(Conversion.Val(txtTot562x.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text)));
            // Family pension is stored as entered. Any exemption is left to the other fields or to
            // the form's own logic.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = Convert.ToInt64(Math.Round(Conversion.Val(txtFamilyPension.Text)));
            // The scalar total for notified 89A income is written whether or not the per-country
            // list below is built.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = Convert.ToInt64(Math.Round(Conversion.Val(txtOSNotified89A.Text)));
            if (Conversion.Val(txtOSNotified89A.Text) > 0 || sprOS89A_Sheet1.NonEmptyRowCount - 1 != 0)
            {
                // The per-country list is created only when the condition above holds, so in some
                // cases IncomeNotified89ATypeOS is left unassigned.
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<BriteRex.API21.ITR2U_24MainJson.ITRJson.IncomeNotified89ATypeJson>();
                // Grid rows 0 through NonEmptyRowCount-1 are read. If the grid has no filled rows,
                // the loop body does not run and the list stays empty.
                for (int r = 0; r <= sprOS89A_Sheet1.NonEmptyRowCount - 1; r++)
                {
                    var ToAdd = new BriteRex.API21.ITR2U_24MainJson.ITRJson.IncomeNotified89ATypeJson();
                    // A country code is taken only when the cell text contains a hyphen. Otherwise
                    // NOT89ACountrycode keeps the default value of the new object.
                    if (sprOS89A_Sheet1.Cells[r, 0].Text.Contains("-"))
                    {
                        // Split('-')[0] keeps the text before the first hyphen, and Trim removes
                        // the spaces around it. For example, "US - United States" gives "US".
                        ToAdd.NOT89ACountrycode = (sprOS89A_Sheet1.Cells[r, 0].Text.Split('-')[0]).Trim();
                    }
                    // The amount is read from the cell's Value rather than its Text and goes
                    // through the same Val and rounding chain as the text boxes.
                    ToAdd.NOT89AAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprOS89A_Sheet1.Cells[r, 1].Value)));
                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(ToAdd);
                }
            }
            // These scalars are written after the 89A list and do not depend on whether that list
            // was built.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = Convert.ToInt64(Math.Round(Conversion.Val(txtOSOthNotified89A.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = Convert.ToInt64(Math.Round(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text)));
            // AnyOtherIncome holds the summary figure, and the sprOSOther grid supplies the
            // itemised rows that are attached below.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtOSOthers.Text)));

            // The OthersInc wrapper and its list are created only when the grid has at least one
            // filled row, so an empty grid leaves OthersInc unassigned.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson();
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson>();
                // The loop counter is a short, and rows are read from index 0 in order. The JSON
                // list keeps the same row order as the grid.
                for (short r = 0; r <= sprOSOther_Sheet1.NonEmptyRowCount - 1; r++)
                {
                    var ToAdd = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersIncJson.OthersIncDtlsJson();
                    // The nature of income is copied as raw cell text with no trimming. The amount
                    // in column 1 is converted like every other amount.
                    ToAdd.OthNatOfInc = sprOSOther_Sheet1.Cells[r, 0].Text;
                    ToAdd.OthAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[r, 1].Value)));
                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(ToAdd);
                }
            }

            // Special-rate income, lottery winnings, online game winnings and 115BBE income are
            // copied from their totals boxes, which are computed elsewhere.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = Convert.ToInt64(Math.Round(Conversion.Val(txtOSTotSI.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = Convert.ToInt64(Math.Round(Conversion.Val(txtWinningFromLotteries.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = Convert.ToInt64(Math.Round(Conversion.Val(txtWinningonlinegame.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = Convert.ToInt64(Math.Round(Conversion.Val(txtOSTot115BBE.Text)));
            // The deemed-income fields for sections 68 through 69D each map one-to-one to a text
            // box, following the same conversion pattern.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = Convert.ToInt64(Math.Round(Conversion.Val(txtOS68.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = Convert.ToInt64(Math.Round(Conversion.Val(txtSec562XII.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = Convert.ToInt64(Math.Round(Conversion.Val(txtSec562XIII.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69A.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69B.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69C.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69D.Text)));
            // TaxAccumulatedBalRecPF is always created, even when both its amounts are zero,
            // because its two total fields below are written in every case.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();

            // A detail row is added when at least one of the tax or income boxes is non-zero. For
            // example, income 5000 with tax 0 still adds one row, while 0 and 0 leave
            // TaxAccmltdBalRecPFDtls unassigned.
            if (!(Conversion.Val(txtOSPFTax.Text) == 0 && Conversion.Val(txtOSPFIncome.Text) == 0))
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
                var ToAdd = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
                // The assessment year is copied as raw text without parsing or format checks. Only
                // one detail row is ever produced.
                ToAdd.AssessmentYear = txtOSPFAY.Text;
                ToAdd.IncomeBenefit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPFIncome.Text)));
                ToAdd.TaxBenefit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPFTax.Text)));
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(ToAdd);
            }
            // The totals repeat the same two boxes as the single detail row, so the totals always
            // equal that row's amounts when the row exists.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPFIncome.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPFTax.Text)));

            // OthersGross comes from the special-rate income box, and the sprOSSI grid supplies
            // its source-by-source breakdown.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text)));

            // OthersGrossDtls is created only when the grid has filled rows; otherwise the list is
            // left unassigned.
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                for (short k = 0; k <= sprOSSI_Sheet1.NonEmptyRowCount - 1; k++)
                {
                    var ToAdd = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    // The description is converted from the cell Value with Conversions.ToString,
                    // while the amount in column 1 goes through Val.
                    ToAdd.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[k, 0].Value);
                    ToAdd.SourceAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[k, 1].Value)));
                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(ToAdd);
                }
            }

            // PassThrIncOSChrgblSplRate is written before the DTAA block. The IncChargblSplRateOS
            // wrapper is always created so that its DTAA total can be set.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = Convert.ToInt64(Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = Convert.ToInt64(Math.Round(Conversion.Val(txtDTAA.Text)));
            // The NRIOsDTAA wrapper and its detail list are created only when the DTAA grid has at
            // least one filled row.
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                // Each grid row maps by column position: 0 amount, 1 nature of income, 2 country
                // name, 3 country code, 4 article, 5 treaty rate, 6 certificate flag, 7 item
                // number, 8 Act rate and 9 applicable rate. Reordering the grid columns would
                // change which field each value lands in.
                for (short s1 = 0; s1 <= sprOS2_Sheet1.NonEmptyRowCount - 1; s1++)
                {
                    BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson ToAdd = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                    ToAdd.DTAAamt = Convert.ToInt64(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[s1, 0].Value)));
                    // The nature of income is trimmed, but the country name, code and article
                    // below are copied untrimmed.
                    ToAdd.NatureOfIncome = sprOS2_Sheet1.Cells[s1, 1].Text.Trim();

                    ToAdd.CountryName = sprOS2_Sheet1.Cells[s1, 2].Text;
                    ToAdd.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[s1, 3].Text;
                    ToAdd.DTAAarticle = sprOS2_Sheet1.Cells[s1, 4].Text;
                    // Rates keep two decimals instead of being turned into whole numbers. For
                    // example, a cell value of 15.678 becomes 15.68.
                    ToAdd.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[s1, 5].Value), 2);

                    // Only the first character of the flag cell is kept, so "Yes" becomes "Y". An
                    // empty cell gives an empty string rather than leaving the field unset.
                    if (sprOS2_Sheet1.Cells[s1, 6].Text != "")
                        ToAdd.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[s1, 6].Text, 1);
                    else
                        ToAdd.TaxRescertifiedFlag = "";
                    // The emptiness test uses the cell's Text, but the stored value is the cell's
                    // Value converted with Conversions.ToString.
                    if (sprOS2_Sheet1.Cells[s1, 7].Text != "")
                        ToAdd.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[s1, 7].Value);
                    else
                        ToAdd.ItemNoincl = "";

                    // The Act rate and the applicable rate are both rounded to two decimals, the
                    // same way as the treaty rate.
                    ToAdd.RateAsPerITAct = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[s1, 8].Value), 2);
                    ToAdd.ApplicableRate = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[s1, 9].Value), 2);
                    ITR2.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(ToAdd);
                }
            }

            // The Deductions object is always created, and each of its fields maps to a section 57
            // text box.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncOthThanOwnRaceHorseJson.DeductionsJson();
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = Convert.ToInt64(Math.Round(Conversion.Val(txtExpensesSec57.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = Convert.ToInt64(Math.Round(Conversion.Val(txtUsrIntExp57.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = Convert.ToInt64(Math.Round(Conversion.Val(txtIntExp57.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = Convert.ToInt64(Math.Round(Conversion.Val(txtDeductionUs57iia.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = Convert.ToInt64(Math.Round(Conversion.Val(txtDepreciationSec57.Text)));
            // TotDeductions is read from its own box and is not recomputed from the deduction
            // fields above it.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalSec57.Text)));
            // The section 58 and 59 amounts and the 89A relief figure are copied the same way.
            // None of them is subtracted here.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = Convert.ToInt64(Math.Round(Conversion.Val(txtOSDed58.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = Convert.ToInt64(Math.Round(Conversion.Val(txtOSDed59.Text)));
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = Convert.ToInt64(Math.Round(Conversion.Val(txtIncreliefus89AOS.Text)));
            // BalanceNoRaceHorse is the net figure as shown on the form. TotOthSrcNoRaceHorse on
            // the next line comes from a different box.
            ITR2.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text)));
            ITR2.ScheduleOS.TotOthSrcNoRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text)));
            // The race horse block is always created, with all five fields taken from their own
            // text boxes, so zeros are written when the boxes are empty.
            ITR2.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleOSJson.IncFromOwnHorseJson();
            ITR2.ScheduleOS.IncFromOwnHorse.Receipts = Convert.ToInt64(Math.Round(Conversion.Val(txtReceiptRaceHorse.Text)));
            ITR2.ScheduleOS.IncFromOwnHorse.DeductSec57 = Convert.ToInt64(Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text)));
            ITR2.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = Convert.ToInt64(Math.Round(Conversion.Val(txtOSDed58RaceHor.Text)));
            ITR2.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = Convert.ToInt64(Math.Round(Conversion.Val(txtOSDed59RaceHor.Text)));
            ITR2.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            // IncChargeable is set from txtOtherSourceIncome and is not derived from the balances
            // above.
            ITR2.ScheduleOS.IncChargeable = Convert.ToInt64(Math.Round(Conversion.Val(txtOtherSourceIncome.Text)));
            // The accrual grid has a fixed layout. Row 0 is lottery, 1 online games, 2 dividends
            // under 115BBDA, 3 under 115A1ai, 4 under 115A1aA, 5 under 115AC, 6 under 115ACA, 7
            // under 115AD1i, 8 DTAA dividends and 9 notified 89A income.
            ITR2.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.IncFrmLottery.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            // Columns 1 to 5 fill the five date buckets in order, and column 0 is never read.
            // Because the cells are addressed by index, the grid must keep at least ten rows and
            // six columns.
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)));
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)));
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)));
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)));
            ITR2.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)));
            // Row 1 feeds online game winnings in the same five-bucket pattern, with its own new
            // DateRangeTypeJson and DateRangeJson pair.
            ITR2.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.IncFrmOnGames.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value)));
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)));
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)));
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value)));
            ITR2.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value)));
            // Rows 2 to 7 fill the six dividend groups, each a separate object. Moving a row in
            // the grid would place its amounts under a different section.
            ITR2.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)));
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)));
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)));
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)));
            ITR2.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value)));
            ITR2.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value)));
            ITR2.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value)));
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value)));
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value)));
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value)));
            ITR2.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value)));
            ITR2.ScheduleOS.DividendIncUs115ACA = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value)));
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value)));
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value)));
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value)));
            ITR2.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value)));
            ITR2.ScheduleOS.DividendIncUs115AD1i = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value)));
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value)));
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value)));
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value)));
            ITR2.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value)));
            // Row 8 fills the DTAA dividend buckets.
            ITR2.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.DividendDTAA.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value)));
            ITR2.ScheduleOS.DividendDTAA.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value)));
            ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value)));
            ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value)));
            ITR2.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value)));
            // Row 9 fills the NOT89A buckets. These are filled whatever was decided earlier about
            // the per-country 89A list.
            ITR2.ScheduleOS.NOT89A = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleOS.NOT89A.DateRange = new BriteRex.API21.ITR2U_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value)));
            ITR2.ScheduleOS.NOT89A.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value)));
            ITR2.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value)));
            ITR2.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value)));
            // This is the last assignment. Once it runs, ScheduleOS holds only values converted
            // from the controls during this call.
            ITR2.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value)));
        }

    }


}
