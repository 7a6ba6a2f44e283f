/*
 * Builds the Schedule OS part of the ITR-3 JSON object from the values on this form. The one
 * method replaces ITR3.ScheduleOS with a new object and fills it in a fixed order: scalar amounts
 * from text boxes, repeating lists from the 89A, other-income, special-rate and DTAA grids, the
 * section 57 deductions, the race-horse block, and then ten date-range breakdowns read from fixed
 * rows of the accrual grid. Every amount goes through Conversion.Val, Math.Round and a cast to
 * long, so blank text becomes 0. Totals are copied from form fields as displayed rather than
 * recomputed, so the form must have settled them before this runs.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;
using Json = BriteRex.API21.ITR3_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        // Generates ScheduleOS JSON part
        private void GenerateScheduleOS(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Initialize ScheduleOS
            ITR3.ScheduleOS = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon();
            // ScheduleOS and its IncOthThanOwnRaceHorse child are created fresh on each call, so
            // anything set on them earlier is discarded. Every later line assumes both objects
            // exist.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson();
            // Conversion.Val reads the leading numeric part of the text and gives 0 for an empty
            // or non-numeric box, so an empty field is written as 0 rather than left out. Parsing
            // stops at the first character it cannot use, so "1,234" gives 1 and "12abc" gives 12;
            // amounts have to be plain digits. Math.Round with no mode rounds halves to even
            // before the cast: 1234.5 becomes 1234 and 1235.5 becomes 1236.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (long)Math.Round(Conversion.Val(txtOtherGrossIncome.Text));
            // The gross dividend and its two split fields after it are read from separate boxes,
            // and nothing here checks that the parts add up to the gross.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (long)Math.Round(Conversion.Val(txtDividendsIncome.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (long)Math.Round(Conversion.Val(txtDividendOthThan22e.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (long)Math.Round(Conversion.Val(txtDividend22e.Text));
            // InterestGross is likewise copied as shown and is not derived from the interest
            // breakdown in the lines that follow.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (long)Math.Round(Conversion.Val(txtInterestIncome.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (long)Math.Round(Conversion.Val(txtOSbnksaving.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (long)Math.Round(Conversion.Val(txtOSTermDeposit.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (long)Math.Round(Conversion.Val(txtOSTaxRefund.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (long)Math.Round(Conversion.Val(txtOSPassInc.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIFirstProviso.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XISecondProviso.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = (long)Math.Round(Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (long)Math.Round(Conversion.Val(txtOSotherinterest.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (long)Math.Round(Conversion.Val(txtRentalIncome.Text));
            // Tot562x and the five amounts after it come from their own boxes; the total is not
            // summed from them here.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (long)Math.Round(Conversion.Val(txtTot562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (long)Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (long)Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = (long)Math.Round(Conversion.Val(txtFamilyPension.Text));
            // This amount is also one of the two conditions that decide whether the 89A country
            // list below is built.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = (long)Math.Round(Conversion.Val(txtOSNotified89A.Text));

            // IncomeNotified89ATypeOS
            if (Conversion.Val(txtOSNotified89A.Text) > 0 | sprOS89A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.IncomeNotified89ATypeJson>();
                int lastRow = sprOS89A_Sheet1.NonEmptyRowCount - 1;
                // Rows are read from index 0 up to NonEmptyRowCount - 1, so the filled rows are
                // expected at the top of the grid; a row outside that range is not read.
                for (i = 0; i <= lastRow; i++)
                {
                    Json.IncomeNotified89ATypeJson IncomeNotified89ATypeOS = new Json.IncomeNotified89ATypeJson();
                    // The country cell holds a code before the first hyphen, so for "AB - Name"
                    // the code written is "AB". A cell with no hyphen leaves NOT89ACountrycode
                    // unassigned, but the row's amount is still recorded and the row is still
                    // added.
                    if (sprOS89A_Sheet1.Cells[i, 0].Text.Contains("-") == true)
                    {
                        IncomeNotified89ATypeOS.NOT89ACountrycode = Strings.Trim(sprOS89A_Sheet1.Cells[i, 0].Text.Split('-')[0]);
                    }
                    // In all the grids, amounts are read from the cell's Value while names and
                    // codes are read from its Text.
                    IncomeNotified89ATypeOS.NOT89AAmount = (long)Math.Round(Conversion.Val(sprOS89A_Sheet1.Cells[i, 1].Value));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(IncomeNotified89ATypeOS);
                }
            }

            // These amounts are written whether or not the 89A list above was built.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = (long)Math.Round(Conversion.Val(txtOSOthNotified89A.Text));

            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = (long)Math.Round(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (long)Math.Round(Conversion.Val(txtBussTrust56xii.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = (long)Math.Round(Conversion.Val(txtLifeIsur56xiii.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (long)Math.Round(Conversion.Val(txtOSOthers.Text));

            // OthersIncDtlsOS
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                // OthersInc and its list are created only when the grid has rows; with an empty
                // grid OthersInc is not assigned at all by this method.
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new BriteRex.API21.ITR3_24MainJson.ITRJSon.OthersIncJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.OthersIncJson.OthersIncDtlsJson>();
                for (short i = 0; i <= (sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    Json.OthersIncJson.OthersIncDtlsJson OthersIncDtlsOS = new Json.OthersIncJson.OthersIncDtlsJson();
                    // The nature-of-income text is copied as typed, without trimming.
                    OthersIncDtlsOS.OthNatOfInc = sprOSOther_Sheet1.Cells[i, 0].Text;
                    OthersIncDtlsOS.OthAmount = (long)Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(OthersIncDtlsOS);
                }
            }

            // These special-rate amounts come from their own boxes and are independent of the
            // detail grids handled further down.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (long)Math.Round(Conversion.Val(txtOSTotSI.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (long)Math.Round(Conversion.Val(txtWinningFromLotteries.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (long)Math.Round(Conversion.Val(txtWinningonlinegame.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (long)Math.Round(Conversion.Val(txtOSTot115BBE.Text));

            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (long)Math.Round(Conversion.Val(txtOS68.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (long)Math.Round(Conversion.Val(txtOS69.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (long)Math.Round(Conversion.Val(txtOS69A.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (long)Math.Round(Conversion.Val(txtOS69B.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (long)Math.Round(Conversion.Val(txtOS69C.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (long)Math.Round(Conversion.Val(txtOS69D.Text));

            // TaxAccmltdBalRecPFDtlsSchOS
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();
            // The single PF detail row is added only when either the tax or the income box is
            // non-zero, so with both at zero the detail list stays unassigned. AssessmentYear is
            // the combo box text exactly as shown.
            if (!(Conversion.Val(txtOSPFTax.Text) == 0) | !(Conversion.Val(txtOSPFIncome.Text) == 0))
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
                Json.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson TaxAccmltdBalRecPFDtlsSchOS = new Json.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
                TaxAccmltdBalRecPFDtlsSchOS.AssessmentYear = cboOSPFAY.Text;
                TaxAccmltdBalRecPFDtlsSchOS.IncomeBenefit = (long)Math.Round(Conversion.Val(txtOSPFIncome.Text));
                TaxAccmltdBalRecPFDtlsSchOS.TaxBenefit = (long)Math.Round(Conversion.Val(txtOSPFTax.Text));
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(TaxAccmltdBalRecPFDtlsSchOS);
            }
            // The totals are written in every case and mirror the one detail row: with income
            // 20000 and tax 3000, both the row and the totals carry 20000 and 3000; with both zero
            // the totals are 0 and there is no detail list.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = (long)Math.Round(Conversion.Val(txtOSPFIncome.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = (long)Math.Round(Conversion.Val(txtOSPFTax.Text));

            // OthersGross is copied from a total box, while the detail list below comes from a
            // grid; nothing here ties the total to the sum of the rows.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (long)Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text));
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                for (short i = 0; i <= (sprOSSI_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    Json.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson OthersGrossDtlsSchOS = new Json.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    // Conversions.ToString turns the cell Value into the description text.
                    OthersGrossDtlsSchOS.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[i, 0].Value);
                    OthersGrossDtlsSchOS.SourceAmount = (long)Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(OthersGrossDtlsSchOS);
                }
            }
            // This amount is written whether or not the special-rate grid above had rows.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (long)Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text));

            // IncChargblSplRateOSDtls
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
            // TotalAmtTaxUsDTAASchOs is set even when the DTAA grid is empty and NRIOsDTAA stays
            // unassigned.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (long)Math.Round(Conversion.Val(txtDTAA.Text));
            // NRIOsDTAA
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                // Each DTAA row is read from ten fixed columns, 0 to 9: amount, nature of income,
                // country name, country code, article, treaty rate, certificate flag, item number,
                // Act rate and applicable rate. Reordering the grid's columns means changing these
                // indexes.
                for (short i = 0; i <= (sprOS2_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    Json.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson NRIDTAADtlsSchOS = new Json.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                    NRIDTAADtlsSchOS.DTAAamt = (long)Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value));
                    // Only the nature of income is trimmed; the other text columns are copied as
                    // they appear.
                    NRIDTAADtlsSchOS.NatureOfIncome = sprOS2_Sheet1.Cells[i, 1].Text.Trim();
                    NRIDTAADtlsSchOS.CountryName = sprOS2_Sheet1.Cells[i, 2].Text;
                    NRIDTAADtlsSchOS.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[i, 3].Text;
                    NRIDTAADtlsSchOS.DTAAarticle = sprOS2_Sheet1.Cells[i, 4].Text;
                    // Rates are kept as decimals rounded to two places rather than cast to long
                    // like the amounts.
                    NRIDTAADtlsSchOS.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 5].Value), 2);
                    // Only the first character of the certificate cell is kept, so "Yes" is
                    // written as "Y". An empty cell gives an empty string rather than leaving the
                    // property unset.
                    if (sprOS2_Sheet1.Cells[i, 6].Text != "")
                    {
                        NRIDTAADtlsSchOS.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[i, 6].Text, 1);
                    }
                    else
                    {
                        NRIDTAADtlsSchOS.TaxRescertifiedFlag = "";
                    }

                    if (sprOS2_Sheet1.Cells[i, 7].Text != "")
                    {
                        // The item number is taken from the cell Value when the cell's Text is
                        // non-empty; otherwise an empty string is written.
                        NRIDTAADtlsSchOS.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[i, 7].Value);
                    }
                    else
                    {
                        NRIDTAADtlsSchOS.ItemNoincl = "";
                    }
                    NRIDTAADtlsSchOS.RateAsPerITAct = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 8].Value), 2);
                    NRIDTAADtlsSchOS.ApplicableRate = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[i, 9].Value), 2);
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(NRIDTAADtlsSchOS);
                }
            }

            // Deductions
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncOthThanOwnRaceHorseJson.DeductionsJSon();
            // The Deductions object is always created, and TotDeductions is read from its own box
            // rather than summed from the four items above it.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (long)Math.Round(Conversion.Val(txtExpensesSec57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (long)Math.Round(Conversion.Val(txtIntExp57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (long)Math.Round(Conversion.Val(txtUsrIntExp57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = (long)Math.Round(Conversion.Val(txtDeductionUs57iia.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (long)Math.Round(Conversion.Val(txtDepreciationSec57.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (long)Math.Round(Conversion.Val(txtTotalSec57.Text));
            // The amounts from here to the end of the race-horse block, including the balances,
            // are taken from the form as displayed, so they reflect whatever calculation the form
            // has already made.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = (long)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (long)Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text));

            ITR3.ScheduleOS.TotOthSrcNoRaceHorse = (long)Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text));
            // The race-horse block is always created, with zeros when its boxes are empty.
            ITR3.ScheduleOS.IncFromOwnHorse = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncFromOwnHorseJson();
            ITR3.ScheduleOS.IncFromOwnHorse.Receipts = (long)Math.Round(Conversion.Val(txtReceiptRaceHorse.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57 = (long)Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (long)Math.Round(Conversion.Val(txtOSDed58RaceHor.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (long)Math.Round(Conversion.Val(txtOSDed59RaceHor.Text));
            ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (long)Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text));
            // IncChargeable is the overall figure for the schedule, again read straight from a
            // form field.
            ITR3.ScheduleOS.IncChargeable = (long)Math.Round(Conversion.Val(txtOtherSourceIncome.Text));

            // DividendIncUs115BBDASchOS
            ITR3.ScheduleOS.DividendIncUs115BBDA = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115BBDAJson();
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange = new Json.DateRangeTypeOSJson();
            // The accrual grid is read by fixed position: row 0 feeds 115BBDA dividends, row 1
            // lottery income, rows 2 to 5 the other dividend blocks, row 6 DTAA dividends, row 7
            // notified 89A income, row 8 online games and row 9 115A1aA dividends. Columns 1 to 5
            // are the five periods and column 0 is not read. No row check is made, so the grid
            // must have at least ten rows and six columns, and moving a row sends its amounts to
            // the wrong block.
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value));
            // IncFrmLotterySchOS
            ITR3.ScheduleOS.IncFrmLottery = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncFrmLotteryJson();
            ITR3.ScheduleOS.IncFrmLottery.DateRange = new Json.DateRangeTypeOSJson();
            // Row 1 uses the same column-to-period mapping as row 0.
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value));

            // DividendIncUs115A1aiSchOS
            ITR3.ScheduleOS.DividendIncUs115A1ai = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115A1aiJson();
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange = new Json.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value));

            // DividendIncUs115ACSchOS
            ITR3.ScheduleOS.DividendIncUs115AC = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115ACJson();
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange = new Json.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value));
            // Row 4 fills the 115ACA block, with the same five-column mapping.
            ITR3.ScheduleOS.DividendIncUs115ACA = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115ACAJson();
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange = new Json.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value));

            // DividendIncUs115AD1iSchOS
            ITR3.ScheduleOS.DividendIncUs115AD1i = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115AD1iJson();
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange = new Json.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value));

            // DividendDTAASchOS
            ITR3.ScheduleOS.DividendDTAA = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.DividendDTAAJSon();
            ITR3.ScheduleOS.DividendDTAA.DateRange = new Json.DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value));

            // NOT89ASchOS
            ITR3.ScheduleOS.NOT89A = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.NOT89AJson();
            ITR3.ScheduleOS.NOT89A.DateRange = new Json.DateRangeTypeOSJson();
            ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value));
            // Rows 8 and 9 use DateRangeTypeJson, whose second property is Upto15Of9 instead of
            // Up16Of6To15Of9. Column 2 is mapped to that property, so the same grid column feeds a
            // differently named field for these two blocks.
            ITR3.ScheduleOS.IncFrmOnGames = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.IncFrmOnGamesJson();
            ITR3.ScheduleOS.IncFrmOnGames.DateRange = new Json.DateRangeTypeJson();
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value));
            // DividendIncUs115A1aASchOS
            ITR3.ScheduleOS.DividendIncUs115A1aA = new BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleOSJSon.DividendIncUs115A1aAJson();
            // Row 9 follows the same DateRangeTypeJson mapping as row 8.
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange = new Json.DateRangeTypeJson();
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value));
        }
    }
}
