/*
 * Builds the Schedule OS part of an ITR3 JSON object from this form's text boxes, one combo box
 * and several spreadsheet sheets. GenerateScheduleOS replaces ITR3.ScheduleOS with a new object
 * and fills it in a fixed order: income other than race horses, its deductions and balances, race
 * horse income, and the per-period accrual rows. Each amount is parsed with Conversion.Val,
 * rounded with Math.Round and stored as a long, so blank or non-numeric entries become 0.
 * Repeating sections come from sheets read from row 0 up to their non-empty row count. Some
 * sub-objects and lists are created only when their source holds data and stay unassigned
 * otherwise. Apart from the row counter i, which is declared outside the method, it writes only to
 * the object passed in.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR3 comes in by ref, and its ScheduleOS member is rebuilt in place. Totals such as
        /// txtTotalSec57, txtIncomeFrmOthSrc and txtOtherSourceIncome are copied as they stand and
        /// are not computed from their parts. They match the detail fields only if the form has
        /// already worked them out.
        /// </summary>
        private void GenerateScheduleOS(ref ITR3JSon ITR3)
        {
            // A fresh ScheduleOS is assigned on every call, so nothing from an earlier run
            // survives. Members this method does not assign stay as the new object leaves them.
            ITR3.ScheduleOS = new ScheduleOSJSon();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson();
            // Val reads the leading number of the text and ignores spaces. It gives 0 for blank or
            // non-numeric text and stops at the first character it cannot read: "12abc" gives 12
            // and "1,000" gives 1. Math.Round then rounds half to even, so "1234.5" gives 1234 and
            // "1235.5" gives 1236. Convert.ToInt64 throws OverflowException for values beyond the
            // long range. Every amount below follows this pattern.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = Convert.ToInt64(Math.Round(Conversion.Val(txtOtherGrossIncome.Text)));
            // The gross dividend and its three split fields each come from their own box. Nothing
            // here checks that DividendOthThan22e, Dividend22e and Dividend22f add up to
            // DividendGross.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = Convert.ToInt64(Math.Round(Conversion.Val(txtDividendsIncome.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = Convert.ToInt64(Math.Round(Conversion.Val(txtDividendOthThan22e.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = Convert.ToInt64(Math.Round(Conversion.Val(txtDividend22e.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = Convert.ToInt64(Math.Round(Conversion.Val(txtDividend22f.Text)));

            // InterestGross is copied separately from the breakdown on the following lines:
            // savings, term deposit, refund, pass-through, the 10XI and 10XII proviso fields and
            // the others field. It is not summed from those fields.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = Convert.ToInt64(Math.Round(Conversion.Val(txtInterestIncome.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = Convert.ToInt64(Math.Round(Conversion.Val(txtOSbnksaving.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSTermDeposit.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = Convert.ToInt64(Math.Round(Conversion.Val(txtOSTaxRefund.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPassInc.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = Convert.ToInt64(Math.Round(Conversion.Val(txtIntrstSec10XIFirstProviso.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = Convert.ToInt64(Math.Round(Conversion.Val(txtIntrstSec10XISecondProviso.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = Convert.ToInt64(Math.Round(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = Convert.ToInt64(Math.Round(Conversion.Val(txtIntrstSec10XIISecondProviso.Text)));

            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = Convert.ToInt64(Math.Round(Conversion.Val(txtOSotherinterest.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = Convert.ToInt64(Math.Round(Conversion.Val(txtRentalIncome.Text)));
            // Tot562x is read from its own box and is not summed from the five 562x components
            // that follow.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = Convert.ToInt64(Math.Round(Conversion.Val(txtTot562x.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtimmovpropwithoutcons562x.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtimmovpropinadeqcons562x.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtanyotherpropwithoutcons562x.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = Convert.ToInt64(Math.Round(Conversion.Val(txtanyotherpropinadeqcons562x.Text)));

            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = Convert.ToInt64(Math.Round(Conversion.Val(txtFamilyPension.Text)));
            // IncomeNotified89AOS holds the entered total. The per-country breakdown below is
            // built separately from the 89A sheet.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = Convert.ToInt64(Math.Round(Conversion.Val(txtOSNotified89A.Text)));
            // Either condition alone is enough. A positive total with an empty sheet gives an
            // empty list, and a zero or negative total with filled rows still gives entries. When
            // both conditions fail, the list is never created.
            if (Conversion.Val(txtOSNotified89A.Text) > 0 || (sprOS89A_Sheet1.NonEmptyRowCount > 0))
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<IncomeNotified89ATypeJson>();
                // Rows 0 to NonEmptyRowCount - 1 are read, so the filled rows must start at row 0
                // with no blank rows between them. For example, 3 filled rows give loopTo20 = 2
                // and rows 0, 1 and 2 are read. A count of 0 gives -1, and the body never runs.
                int loopTo20 = sprOS89A_Sheet1.NonEmptyRowCount - 1;
                // i is not a local variable, so after the loop it holds the number of rows read.
                // That value stays visible to any other code that uses i.
                for (i = 0; i <= loopTo20; i++)
                {
                    var @object = new IncomeNotified89ATypeJson();
                    // Column 0 is split at its first hyphen, and the trimmed left part becomes the
                    // country code: "AB - Name" gives "AB". Text without a hyphen leaves
                    // NOT89ACountrycode unassigned.
                    if ((sprOS89A_Sheet1.Cells[i, 0].Text).Contains("-"))
                    {
                        @object.NOT89ACountrycode = Strings.Trim((sprOS89A_Sheet1.Cells[i, 0].Text).Split('-')[0]);
                    }

                    // The amount is parsed from column 1's Value, not its Text, and is then
                    // rounded to a whole long like the text-box amounts.
                    @object.NOT89AAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprOS89A_Sheet1.Cells[i, 1].Value)));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(@object);
                }
            }

            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = Convert.ToInt64(Math.Round(Conversion.Val(txtOSOthNotified89A.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = Convert.ToInt64(Math.Round(Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = Convert.ToInt64(Math.Round(Conversion.Val(txtBussTrust56xii.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = Convert.ToInt64(Math.Round(Conversion.Val(txtLifeIsur56xiii.Text)));
            // AnyOtherIncome is the box total. The per-item list from sprOSOther is attached
            // separately and not checked against it.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtOSOthers.Text)));
            // OthersInc and its list are created only when the sheet has rows. Otherwise OthersInc
            // stays unassigned on the new schedule.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new OthersIncJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<OthersIncJson.OthersIncDtlsJson>();
                // The short counter runs from 0 to the row count minus one. With 2 filled rows,
                // loopTo21 is 1 and rows 0 and 1 become two list entries in sheet order.
                short loopTo21 = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1);
                for (short liCtr = 0; liCtr <= loopTo21; liCtr = (short)unchecked(liCtr + 1))
                {
                    OthersIncJson.OthersIncDtlsJson objJson = new OthersIncJson.OthersIncDtlsJson();
                    // The nature of income is column 0's display text, copied without trimming.
                    // The amount comes from column 1's Value.
                    objJson.OthNatOfInc = sprOSOther_Sheet1.Cells[liCtr, 0].Text;
                    objJson.OthAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprOSOther_Sheet1.Cells[liCtr, 1].Value)));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(objJson);
                }
            }

            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = Convert.ToInt64(Math.Round(Conversion.Val(txtOSTotSI.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = Convert.ToInt64(Math.Round(Conversion.Val(txtWinningFromLotteries.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = Convert.ToInt64(Math.Round(Conversion.Val(txtWinningonlinegame.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = Convert.ToInt64(Math.Round(Conversion.Val(txtOSTot115BBE.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = Convert.ToInt64(Math.Round(Conversion.Val(txtOS68.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69A.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69B.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69C.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = Convert.ToInt64(Math.Round(Conversion.Val(txtOS69D.Text)));

            // The PF container is always created, so the two totals below can always be set even
            // when no detail entry is added.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();
            // A single detail entry is added when either the tax box or the income box is
            // non-zero, and a negative value counts too. When both are 0 the detail list stays
            // unassigned.
            if (Conversion.Val(txtOSPFTax.Text) != 0 || Conversion.Val(txtOSPFIncome.Text) != 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>();
                var @object = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson();
                // The assessment year is the combo box's display text, taken exactly as shown.
                @object.AssessmentYear = cboOSPFAY.Text;
                @object.IncomeBenefit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPFIncome.Text)));
                @object.TaxBenefit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPFTax.Text)));
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls.Add(@object);
            }

            // The totals come from the same two boxes as the single detail entry. When a detail
            // exists, the totals therefore equal its values: income 5000 and tax 700 give a detail
            // of 5000/700 and totals of 5000/700. When both boxes are 0, the totals are 0 and
            // there is no detail.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPFIncome.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = Convert.ToInt64(Math.Round(Conversion.Val(txtOSPFTax.Text)));
            // OthersGross comes from txtIncChrgAtSpecialRate, while the per-source list comes from
            // sprOSSI. The two are not reconciled here.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChrgAtSpecialRate.Text)));
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                short loopTo22 = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1);
                for (short liCtr = 0; liCtr <= loopTo22; liCtr = (short)unchecked(liCtr + 1))
                {
                    var objJson = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    // The description is the cell's Value converted by the Visual Basic string
                    // conversion. The other sheets read Text for their descriptive columns.
                    objJson.SourceDescription = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(sprOSSI_Sheet1.Cells[liCtr, 0].Value);
                    objJson.SourceAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprOSSI_Sheet1.Cells[liCtr, 1].Value)));
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(objJson);
                }
            }

            // The pass-through amount for income taxed at special rates is copied as entered from
            // its own box.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = Convert.ToInt64(Math.Round(Conversion.Val(txtOS_SI_PassIncome.Text)));
            // The special-rate container is always created. Only its NRIOsDTAA details depend on
            // sprOS2 having rows, and TotalAmtTaxUsDTAASchOs is set from txtDTAA either way.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = Convert.ToInt64(Math.Round(Conversion.Val(txtDTAA.Text)));
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                short loopTo23 = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
                for (short liCtr = 0; liCtr <= loopTo23; liCtr = (short)unchecked(liCtr + 1))
                {
                    var objJson = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                    // sprOS2 columns map in order: 0 amount, 1 nature of income (trimmed), 2
                    // country name, 3 country code, 4 article, 5 treaty rate, 6 certificate flag,
                    // 7 item number, 8 Act rate and 9 applicable rate. Moving a column shifts data
                    // into the wrong field.
                    objJson.DTAAamt = Convert.ToInt64(Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[liCtr, 0].Value)));
                    objJson.NatureOfIncome = sprOS2_Sheet1.Cells[liCtr, 1].Text.Trim();
                    objJson.CountryName = sprOS2_Sheet1.Cells[liCtr, 2].Text;
                    objJson.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[liCtr, 3].Text;
                    objJson.DTAAarticle = sprOS2_Sheet1.Cells[liCtr, 4].Text;
                    // The rates stay doubles rounded to two decimals, so 10.456 becomes 10.46. The
                    // amounts, by contrast, are whole numbers.
                    objJson.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[liCtr, 5].Value), 2);
                    // Only the first character of column 6's text is kept, so "Yes" becomes "Y". A
                    // blank cell sets an empty string instead of leaving the field unassigned.
                    if (sprOS2_Sheet1.Cells[liCtr, 6].Text != "")
                    {
                        objJson.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[liCtr, 6].Text, 1);
                    }
                    else
                    {
                        objJson.TaxRescertifiedFlag = "";
                    }

                    // The blank test uses the cell's Text, but the stored string is converted from
                    // its Value. A blank cell stores an empty string.
                    if (sprOS2_Sheet1.Cells[liCtr, 7].Text != "")
                    {
                        objJson.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[liCtr, 7].Value);
                    }
                    else
                    {
                        objJson.ItemNoincl = "";
                    }

                    // The Act rate and the applicable rate are rounded to two decimals just like
                    // the treaty rate. They are read independently and not derived from each
                    // other.
                    objJson.RateAsPerITAct = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[liCtr, 8].Value), 2);
                    objJson.ApplicableRate = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[liCtr, 9].Value), 2);
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(objJson);
                }
            }

            // The deduction parts and TotDeductions are each copied from their own boxes.
            // TotDeductions is not recomputed from Expenses, IntExp57, UsrIntExp57,
            // DeductionUs57iia and Depreciation.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.DeductionsJSon();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = Convert.ToInt64(Math.Round(Conversion.Val(txtExpensesSec57.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = Convert.ToInt64(Math.Round(Conversion.Val(txtIntExp57.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = Convert.ToInt64(Math.Round(Conversion.Val(txtUsrIntExp57.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = Convert.ToInt64(Math.Round(Conversion.Val(txtDeductionUs57iia.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = Convert.ToInt64(Math.Round(Conversion.Val(txtDepreciationSec57.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalSec57.Text)));
            // The sections 58 and 59 amounts and the 89A relief for non-race-horse income come
            // straight from their boxes and do not change the balance on the next lines.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = Convert.ToInt64(Math.Round(Conversion.Val(txtOSDed58.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = Convert.ToInt64(Math.Round(Conversion.Val(txtOSDed59.Text)));
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = Convert.ToInt64(Math.Round(Conversion.Val(txtIncreliefus89AOS.Text)));
            // BalanceNoRaceHorse, TotOthSrcNoRaceHorse and the later IncChargeable come from three
            // separate boxes. None of them is derived from the others in this method.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(txtIncomeFrmOthSrc.Text)));
            ITR3.ScheduleOS.TotOthSrcNoRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(txtOtherIncomeOthSource.Text)));
            // Race horse income gets its own object holding receipts, the section 57 deduction,
            // the 58 and 59 amounts and the balance, all read from boxes. BalanceOwnRaceHorse is
            // not computed from the other four.
            ITR3.ScheduleOS.IncFromOwnHorse = new ScheduleOSJSon.IncFromOwnHorseJson();
            ITR3.ScheduleOS.IncFromOwnHorse.Receipts = Convert.ToInt64(Math.Round(Conversion.Val(txtReceiptRaceHorse.Text)));
            ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57 = Convert.ToInt64(Math.Round(Conversion.Val(txtDeductionSec57RaceHorse.Text)));
            ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = Convert.ToInt64(Math.Round(Conversion.Val(txtOSDed58RaceHor.Text)));
            ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = Convert.ToInt64(Math.Round(Conversion.Val(txtOSDed59RaceHor.Text)));
            ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = Convert.ToInt64(Math.Round(Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            ITR3.ScheduleOS.IncChargeable = Convert.ToInt64(Math.Round(Conversion.Val(txtOtherSourceIncome.Text)));
            // From here each category reads one fixed row of sprOSAccruDtls, using columns 1 to 5
            // for its five date-range fields. Column 0 is never read, and the sheet's row count is
            // not checked. Rows 0 to 10 map in order to DividendIncUs115BBDA, IncFrmLottery,
            // DividendIncUs115A1ai, DividendIncUs115AC, DividendIncUs115ACA, DividendIncUs115AD1i,
            // DividendDTAA, NOT89A, IncFrmOnGames, DividendIncUs115A1aA and
            // DividendIncUs115BBDAaiii. Reordering the sheet's rows moves values into the wrong
            // category.
            ITR3.ScheduleOS.DividendIncUs115BBDA = new ScheduleOSJSon.DividendIncUs115BBDAJson();
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)));
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)));

            // Row 1 feeds lottery income and uses the same DateRangeTypeOSJson layout as row 0.
            ITR3.ScheduleOS.IncFrmLottery = new ScheduleOSJSon.IncFrmLotteryJson();
            ITR3.ScheduleOS.IncFrmLottery.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value)));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value)));
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value)));

            ITR3.ScheduleOS.DividendIncUs115A1ai = new ScheduleOSJSon.DividendIncUs115A1aiJson();
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value)));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value)));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value)));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value)));
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value)));

            ITR3.ScheduleOS.DividendIncUs115AC = new ScheduleOSJSon.DividendIncUs115ACJson();
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value)));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value)));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value)));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value)));
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value)));

            ITR3.ScheduleOS.DividendIncUs115ACA = new ScheduleOSJSon.DividendIncUs115ACAJson();
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value)));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value)));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value)));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value)));
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value)));

            ITR3.ScheduleOS.DividendIncUs115AD1i = new ScheduleOSJSon.DividendIncUs115AD1iJson();
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value)));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value)));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value)));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value)));
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value)));

            // Row 6 feeds DividendDTAA, which is separate from the NRIOsDTAA detail list built
            // from sprOS2 above.
            ITR3.ScheduleOS.DividendDTAA = new ScheduleOSJSon.DividendDTAAJSon();
            ITR3.ScheduleOS.DividendDTAA.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value)));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value)));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value)));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value)));
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value)));

            // Row 7 feeds the NOT89A periods, which are independent of the IncomeNotified89ATypeOS
            // list built from sprOS89A.
            ITR3.ScheduleOS.NOT89A = new ScheduleOSJSon.NOT89AJson();
            ITR3.ScheduleOS.NOT89A.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value)));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value)));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value)));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value)));
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value)));


            // Rows 8 and 9 use DateRangeTypeJson instead of DateRangeTypeOSJson. Its second field
            // is Upto15Of9, so column 2 of these rows goes there rather than into Up16Of6To15Of9.
            ITR3.ScheduleOS.IncFrmOnGames = new ScheduleOSJSon.IncFrmOnGamesJson();
            ITR3.ScheduleOS.IncFrmOnGames.DateRange = new DateRangeTypeJson();
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value)));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value)));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value)));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value)));
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value)));

            // Row 9 follows the same DateRangeTypeJson layout as row 8, with column 2 stored in
            // Upto15Of9.
            ITR3.ScheduleOS.DividendIncUs115A1aA = new ScheduleOSJSon.DividendIncUs115A1aAJson();
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange = new DateRangeTypeJson();
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value)));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value)));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value)));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value)));
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value)));

            // Row 10 goes back to the DateRangeTypeOSJson layout, with column 2 in Up16Of6To15Of9
            // like rows 0 to 7.
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii = new ScheduleOSJSon.DividendIncUs115BBDAaiiiJson();
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 1].Value)));
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 2].Value)));
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 3].Value)));
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 4].Value)));
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 5].Value)));
        }
    }
}
