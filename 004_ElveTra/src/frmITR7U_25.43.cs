/*
 * Copies the figures a user has entered on this form into the Part B sections of an ITR7Json
 * object, reading text boxes, combo boxes, masked date boxes and Spread grids, and turning each
 * amount into a whole number. The form field blnPartBTIB2 picks which income schedule gets filled:
 * PartB_TI when false, PartB_TI2 when true. PartB_TI3 is added only when its combo reads exactly
 * "Yes". PartB_TTI, with its tax, interest, payment and refund bank lists, is rebuilt on every
 * call. Nothing is summed or recomputed here; every total is taken as the form shows it when the
 * method runs.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElvaTec;
using BriteRex.API21;
using ITR7Json = BriteRex.API21.ITR7U_25MainJson.ITR7Json;
using PartB_TIJson = BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TIJson;
using PartB_TI2Json = BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TI2Json;
using PartB_TI3Json = BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TI3Json;
using PartB_TTIJson = BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TTIJson;
using ComputationOfTaxLiabilityJson = BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson;
using TaxPaidJson = BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TTIJson.TaxPaidJson;
using RefundJson = BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TTIJson.RefundJson;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the passed object in place. Each section it builds replaces any earlier instance
        /// of that section. Sections it skips, such as PartB_TI2 when blnPartBTIB2 is false, or
        /// PartB_TI3 when the combo is not "Yes", keep whatever the object already held. The grid
        /// loops use the form's field i as their counter rather than a local variable, so i holds
        /// the last row index reached when the method returns.
        /// </summary>
        private void GenerteScheduleBTI_BTII(ref ITR7Json ITR7)
        {
            // blnPartBTIB2 picks exactly one of the two income schedules, so a single call writes
            // either PartB_TI or PartB_TI2, never both.
            if (blnPartBTIB2 == false)
            {
                // A fresh PartB_TI is created here, so values from an earlier call cannot linger
                // in this section.
                ITR7.PartB_TI = new PartB_TIJson();
                // Every amount in this method follows the same three steps. Val reads the leading
                // numeric part of the text, so a blank box gives 0 and "12.5 units" gives 12.5.
                // Math.Round rounds halves to the even neighbour, so 2.5 becomes 2 and 3.5 becomes
                // 4. The checked cast to long throws OverflowException if the rounded value falls
                // outside the long range, instead of wrapping around.
                ITR7.PartB_TI.VcCorpusSec11 = checked((long)Math.Round(Conversion.Val(txtVolContribution.Text)));
                // Each nested object is created just before its own fields are assigned. Moving an
                // assignment above its creation line would write to a missing object.
                ITR7.PartB_TI.VoluntaryContributions = new PartB_TIJson.VoluntaryContributionsJson();
                ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC = checked((long)Math.Round(Conversion.Val(txtVoluntryCorpus.Text)));
                ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G = checked((long)Math.Round(Conversion.Val(txtCorpusDonationUS80G.Text)));
                ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G = checked((long)Math.Round(Conversion.Val(txtCorpusOtherThan80G.Text)));
                ITR7.PartB_TI.AggregateIncomeUs1112 = checked((long)Math.Round(Conversion.Val(txtPreYrAggrIncome.Text)));
                ITR7.PartB_TI.AmtForCharitableUs111 = checked((long)Math.Round(Conversion.Val(txtAmtExemption11C.Text)));
                // The approval number is stored as a number, and Val stops at the first character
                // it cannot read as part of a number. An entry such as 123/45 is therefore stored
                // as 123.
                ITR7.PartB_TI.AmtForCharitableUs111Number = checked((long)Math.Round(Conversion.Val(txtApprovalNo.Text)));
                // The date is written only when the masked text parses as a date. An empty or
                // partly filled mask leaves AmtForCharitableUs111Date unassigned rather than
                // failing. A parsed date is written with a four-digit year and two-digit month and
                // day, joined by hyphens.
                if (Information.IsDate(mskApprovalDate.Text) == true)
                    ITR7.PartB_TI.AmtForCharitableUs111Date = Conversions.ToDate(mskApprovalDate.Text).ToString("yyyy-MM-dd");
                ITR7.PartB_TI.TIDeductions = new PartB_TIJson.TIDeductionsJson();
                ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose = checked((long)Math.Round(Conversion.Val(txtAmtApplied.Text)));
                ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment = checked((long)Math.Round(Conversion.Val(txtRepaymentOfLoan.Text)));
                ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode = checked((long)Math.Round(Conversion.Val(txtAmtAppliedSpecifiedMode.Text)));
                ITR7.PartB_TI.TIDeductions.AmtDeemedForCharitable = checked((long)Math.Round(Conversion.Val(txtAmtDeemedToBeApplied.Text)));
                // CompareString with false does a binary, case-sensitive comparison. Only the
                // exact text "Yes" gives "Y"; "yes", a blank box or any other text gives "N".
                ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag = Operators.CompareString(cboYesno.Text, "Yes", false) == 0 ? "Y" : "N";
                // Same guard as the approval date: DateOfFurnishing is set only when mskDate9A
                // holds a valid date, and is left unassigned otherwise.
                if (Information.IsDate(mskDate9A.Text) == true)
                    ITR7.PartB_TI.TIDeductions.DateOfFurnishing = Conversions.ToDate(mskDate9A.Text).ToString("yyyy-MM-dd");
                ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable = checked((long)Math.Round(Conversion.Val(txtAmtAccumulatedAmtTotal.Text)));
                ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2 = checked((long)Math.Round(Conversion.Val(txtAmtAccumulated112.Text)));
                // The Form 10 flag follows the same exact "Yes" test, producing "Y" or "N".
                ITR7.PartB_TI.TIDeductions.IsForm10Furnished = Operators.CompareString(cbofrm10.Text, "Yes", false) == 0 ? "Y" : "N";
                // DateOfFurnishingForm10 is set independently of the flag above. A valid date is
                // written even when the flag is "N", and no date is written when the mask is not a
                // valid date.
                if (Information.IsDate(mskfrm10Date.Text) == true)
                    ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10 = Conversions.ToDate(mskfrm10Date.Text).ToString("yyyy-MM-dd");
                // IncToBeApplied sits directly on PartB_TI, not on TIDeductions, even though it is
                // assigned among the deduction lines.
                ITR7.PartB_TI.IncToBeApplied = checked((long)Math.Round(Conversion.Val(txtCorpusNotExemption.Text)));
                // TotalDeductions is read from its own text box, not added up from the deduction
                // amounts above. It matches them only if the form has already totalled them.
                ITR7.PartB_TI.TIDeductions.TotalDeductions = checked((long)Math.Round(Conversion.Val(txtTotalDed.Text)));
                // The additions group is built the same way as the deductions: one text box per
                // field, and a total read as displayed.
                ITR7.PartB_TI.TIAdditions = new PartB_TIJson.TIAdditionsJson();
                ITR7.PartB_TI.TIAdditions.IncChargeableUs115BBI = checked((long)Math.Round(Conversion.Val(txtIncomeChargeable11B.Text)));
                // The ExemptionUs11_13Dtl detail object hangs under TIAdditions and receives one
                // amount, AnonymousDonationVC.
                ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl = new PartB_TIJson.TIAdditionsJson.ExemptionUs11_13DtlJson();
                ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl.AnonymousDonationVC = checked((long)Math.Round(Conversion.Val(txtIncomeExemptionUs11.Text)));
                ITR7.PartB_TI.TIAdditions.IncChargeableUs12_2 = checked((long)Math.Round(Conversion.Val(txtIncomeChargeableUs12.Text)));
                ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA = checked((long)Math.Round(Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text)));
                ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40A3 = checked((long)Math.Round(Conversion.Val(txtAmtExemption11D2017.Text)));
                ITR7.PartB_TI.TIAdditions.IncExp3BUS80G = checked((long)Math.Round(Conversion.Val(txtIncExp3BUS80G.Text)));
                ITR7.PartB_TI.TIAdditions.IncExp1BUS80G = checked((long)Math.Round(Conversion.Val(txtIncExp1BUS80G.Text)));
                ITR7.PartB_TI.TIAdditions.AnyOthrIncome = checked((long)Math.Round(Conversion.Val(txtExmpnotallowIT.Text)));
                // TotalAdditions is likewise taken from txtTotalAddition rather than computed from
                // the additions set above.
                ITR7.PartB_TI.TIAdditions.TotalAdditions = checked((long)Math.Round(Conversion.Val(txtTotalAddition.Text)));
                ITR7.PartB_TI.IncChargeableUs11_4 = checked((long)Math.Round(Conversion.Val(txtBusinessTrustIncome.Text)));
                // TotalTI comes from txt7Total as shown on the form.
                ITR7.PartB_TI.TotalTI = checked((long)Math.Round(Conversion.Val(txt7Total.Text)));
                ITR7.PartB_TI.IncomeFromHP = checked((long)Math.Round(Conversion.Val(txtHPIncome.Text)));
                // ProfBusGain receives only ProfGainNoSpecBus in this branch.
                ITR7.PartB_TI.ProfBusGain = new PartB_TIJson.ProfBusGainJson();
                ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus = checked((long)Math.Round(Conversion.Val(txtProfitGains.Text)));
                ITR7.PartB_TI.CapGain = new PartB_TIJson.CapGainJson();
                // Short-term gains are split into buckets, each fed by its own text box.
                // TotalShortTerm is read from a separate box, not summed from the buckets.
                ITR7.PartB_TI.CapGain.ShortTerm = new PartB_TIJson.CapGainJson.ShortTermJson();
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm15Per = checked((long)Math.Round(Conversion.Val(txtTISTCG15Per.Text)));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm20Per = checked((long)Math.Round(Conversion.Val(txtTISTCG20Per.Text)));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate = checked((long)Math.Round(Conversion.Val(txtTISTCGApp.Text)));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per = checked((long)Math.Round(Conversion.Val(txtTISTCG30Per.Text)));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(txtTISTCGDTAA.Text)));
                ITR7.PartB_TI.CapGain.ShortTerm.TotalShortTerm = checked((long)Math.Round(Conversion.Val(txtShortTerm.Text)));
                // Long-term gains follow the same pattern as the short-term buckets, with
                // TotalLongTerm read from txtLongTerm.
                ITR7.PartB_TI.CapGain.LongTerm = new PartB_TIJson.CapGainJson.LongTermJson();
                ITR7.PartB_TI.CapGain.LongTerm.LongTerm10Per = checked((long)Math.Round(Conversion.Val(txtTILTCG10Per.Text)));
                ITR7.PartB_TI.CapGain.LongTerm.LongTerm12_5Per = checked((long)Math.Round(Conversion.Val(txtTILTCG125Per.Text)));
                ITR7.PartB_TI.CapGain.LongTerm.LongTerm20Per = checked((long)Math.Round(Conversion.Val(txtTILTCG20Per.Text)));
                ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(txtTILTCGDTAA.Text)));
                ITR7.PartB_TI.CapGain.LongTerm.TotalLongTerm = checked((long)Math.Round(Conversion.Val(txtLongTerm.Text)));
                // ShortTermLongTermTotal is read from txtTotalCapGain. The same box also feeds
                // TotalCapGains below and PartB_TI2.CapGain.TotalCapGains in the other branch.
                ITR7.PartB_TI.CapGain.ShortTermLongTermTotal = checked((long)Math.Round(Conversion.Val(txtTotalCapGain.Text)));
                ITR7.PartB_TI.CapGain.CapGains30Per115BBH = checked((long)Math.Round(Conversion.Val(txtpartB1CGd.Text)));
                ITR7.PartB_TI.CapGain.TotalCapGains = checked((long)Math.Round(Conversion.Val(txtPartB1CGe.Text)));
                ITR7.PartB_TI.CapGain.TotalCapGains = checked((long)Math.Round(Conversion.Val(txtTotalCapGain.Text)));
                // IncFromOS carries a single total, TotIncFromOS, in this schedule.
                ITR7.PartB_TI.IncFromOS = new PartB_TIJson.IncFromOSJson();
                ITR7.PartB_TI.IncFromOS.TotIncFromOS = checked((long)Math.Round(Conversion.Val(txtIncomFromOtherSources.Text)));
                // Text boxes and properties do not pair by name here. txtGrossIncome feeds
                // TotIncNotPart7And11Abv, txtIncChargbleTotal feeds GrossIncome, and
                // txtGrossTotalIncome feeds TotalIncome. Renaming either side needs a check of
                // these pairings.
                ITR7.PartB_TI.TotIncNotPart7And11Abv = checked((long)Math.Round(Conversion.Val(txtGrossIncome.Text)));
                ITR7.PartB_TI.GrossIncome = checked((long)Math.Round(Conversion.Val(txtIncChargbleTotal.Text)));//Incomechargeabletotal
                ITR7.PartB_TI.CurrentYearLoss = checked((long)Math.Round(Conversion.Val(txtCurrentYearLoss.Text)));
                ITR7.PartB_TI.TotalIncome = checked((long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text)));
                // These last lines of the branch copy the special-rate, donation and aggregate
                // amounts directly from their boxes, with the same rounding as above.
                ITR7.PartB_TI.IncChargeableTaxSplRates = checked((long)Math.Round(Conversion.Val(txtSpecialRateIncome.Text)));
                ITR7.PartB_TI.DonationsUs115BBC = checked((long)Math.Round(Conversion.Val(txtAnonymousDonations.Text)));
                ITR7.PartB_TI.IncChargUs115BBIIncld13 = checked((long)Math.Round(Conversion.Val(txtIncCharge115BBI.Text)));
                ITR7.PartB_TI.AggIncothSpecInc115BBI = checked((long)Math.Round(Conversion.Val(txtAggregateBTI17.Text)));
            }
            else
            {
                // The PartB_TI2 branch replaces PartB_TI2 with a new object. PartB_TI is left
                // untouched in this case.
                ITR7.PartB_TI2 = new PartB_TI2Json();
                // The schedule total is taken from its text box, not summed from the grid rows
                // read below.
                ITR7.PartB_TI2.TotExemptionUs10_21to29 = checked((long)Math.Round(Conversion.Val(txtExmpIncomeUS1021.Text)));//'Schedule BI2 total 
                // NonEmptyRowCount minus one gives the last row index to read. With no filled rows
                // the bound is -1 and the loop body never runs, leaving all these exemption fields
                // unassigned.
                var loopTo = checked(sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1);//'Schedule BI2
                for (i = 0; i <= loopTo; i = checked(i + 1))
                {
                    // Column 0 of each row holds a key naming the target property, and column 1
                    // holds the amount.
                    var data= sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value;   
                    // The key is compared as an object with a binary, case-sensitive text
                    // comparison. It must match one of the listed names exactly; rows with any
                    // other key are skipped. If two rows carry the same key, the later row's
                    // amount overwrites the earlier one.
                    if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs1021", false))
                    {
                        // The cell's Value goes through Val, Math.Round and the checked cast, just
                        // like the text boxes. A non-numeric leading value therefore gives 0.
                        ITR7.PartB_TI2.ExemptionUs1021 = checked((long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23A", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23A = checked((long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23AAA", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23AAA = checked((long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23B", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23B = checked((long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23EC", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23EC = checked((long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23ED", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23ED = checked((long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23EE", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23EE = checked((long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_29A", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_29A = checked((long)Math.Round(Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                    }
                }
                // This is the second exemption total, again taken as displayed in
                // txtExmptIncomeUS1023C rather than summed from its grid.
                ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47 = checked((long)Math.Round(Conversion.Val(txtExmptIncomeUS1023C.Text)));//'Schedule BI2 total 
                // Same bound rule as the first grid: zero filled rows gives -1 and no iterations.
                // The shared counter i is reset to 0 at the start of this loop.
                var loopTo1 = checked(sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo1; i = checked(i + 1))
                {
                    // As in the first grid, column 0 is the key and column 1 the amount.
                    var data = sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value;
                    // Keys are matched exactly and case-sensitively; unmatched rows are skipped,
                    // and a repeated key keeps the last row's amount.
                    if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23Ciiiab", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiab = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23Ciiiac", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiac = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23Ciiiad", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiad = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23Ciiiae", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiae = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23D", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23D = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23DA", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23DA = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_23FB", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23FB = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_24", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_24 = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_46", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_46 = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(data, "ExemptionUs10_47", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_47 = checked((long)Math.Round(Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                    }
                }
                // The remaining PartB_TI2 fields are copied one text box each, in the same
                // rounding pattern.
                ITR7.PartB_TI2.IncomeChargeable11_3 = checked((long)Math.Round(Conversion.Val(txtIncChagbleUS113.Text)));
                ITR7.PartB_TI2.ExemptionUs13_A = checked((long)Math.Round(Conversion.Val(txtIncChrgbleUS13A.Text)));
                ITR7.PartB_TI2.ExemptionUs13_B = checked((long)Math.Round(Conversion.Val(txtIncChrgbleUS13B.Text)));
                ITR7.PartB_TI2.VoluntaryContributions = checked((long)Math.Round(Conversion.Val(txtt2VoluntaryContributions.Text)));
                ITR7.PartB_TI2.IncomeFromHP = checked((long)Math.Round(Conversion.Val(txtBt2IncomeFromHP.Text)));
                // ProfBusGain and the capital-gain objects of this schedule are nested types of
                // PartB_TI2Json. They are separate types from the like-named ones used under
                // PartB_TI.
                ITR7.PartB_TI2.ProfBusGain = new PartB_TI2Json.ProfBusGainJson();
                ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus = checked((long)Math.Round(Conversion.Val(txtt2ProfBusGain.Text)));
                ITR7.PartB_TI2.CapGain = new PartB_TI2Json.CapGainJson();
                // ShortTermJson and LongTermJson are declared directly under PartB_TI2Json, unlike
                // PartB_TI where they sit inside CapGainJson.
                ITR7.PartB_TI2.CapGain.ShortTerm = new PartB_TI2Json.ShortTermJson();
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm15Per = checked((long)Math.Round(Conversion.Val(txtT2STCG15Per.Text)));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm20Per = checked((long)Math.Round(Conversion.Val(txtT2STCG20Per.Text)));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per = checked((long)Math.Round(Conversion.Val(txtT2STCG30Per.Text)));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate = checked((long)Math.Round(Conversion.Val(txtT2STCGApp.Text)));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(txtT2STCGDTAA.Text)));
                // TotalShortTerm and TotalLongTerm come from their own boxes, txtT2STCG and
                // txtT2LTCG, not from the bucket amounts.
                ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm = checked((long)Math.Round(Conversion.Val(txtT2STCG.Text)));
                ITR7.PartB_TI2.CapGain.LongTerm = new PartB_TI2Json.LongTermJson();
                ITR7.PartB_TI2.CapGain.LongTerm.LongTerm10Per = checked((long)Math.Round(Conversion.Val(txtT2LTCG10Per.Text)));
                ITR7.PartB_TI2.CapGain.LongTerm.LongTerm12_5Per = checked((long)Math.Round(Conversion.Val(txtT2LTCG125Per.Text)));
                ITR7.PartB_TI2.CapGain.LongTerm.LongTerm20Per = checked((long)Math.Round(Conversion.Val(txtT2LTCG20Per.Text)));
                ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(txtT2LTCGDTAA.Text)));
                ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm = checked((long)Math.Round(Conversion.Val(txtT2LTCG.Text)));
                ITR7.PartB_TI2.CapGain.TotalCapGains = checked((long)Math.Round(Conversion.Val(txtTotalCapGain.Text)));//Capgain total
                ITR7.PartB_TI2.IncFromOS = new PartB_TI2Json.IncFromOSJson();
                ITR7.PartB_TI2.IncFromOS.TotIncFromOS = checked((long)Math.Round(Conversion.Val(txtT2OS.Text)));
                ITR7.PartB_TI2.TotIncNotPart7And11Abv = checked((long)Math.Round(Conversion.Val(txtt2TotIncNotPart7And11Abv.Text)));//Gross income
                ITR7.PartB_TI2.GrossIncome = checked((long)Math.Round(Conversion.Val(txtt2GrossIncome.Text)));            //instead Of IncChargbleTotal
                ITR7.PartB_TI2.CurrentYearLoss = checked((long)Math.Round(Conversion.Val(txtt2CurrentYearLoss.Text)));
                ITR7.PartB_TI2.GrossTotalIncome = checked((long)Math.Round(Conversion.Val(txtt2GrossTotalIncome.Text)));
                ITR7.PartB_TI2.IncChargeableTaxSplRates = checked((long)Math.Round(Conversion.Val(txtt2IncChargeableTaxSplRates.Text)));
                // The agricultural or other income for rate purposes appears only in this
                // PartB_TI2 branch.
                ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate = checked((long)Math.Round(Conversion.Val(txtNetAgriculturalIncome.Text)));
                ITR7.PartB_TI2.AggregateIncome = checked((long)Math.Round(Conversion.Val(txtt2AggregateIncome.Text)));
                // IncChrgbleMaxMarginalRates is read from txtt2IncChrgbleMaxMarginalRates, the
                // last field set in this branch.
                ITR7.PartB_TI2.IncChrgbleMaxMarginalRates = checked((long)Math.Round(Conversion.Val(txtt2IncChrgbleMaxMarginalRates.Text)));
            }

            // This section is chosen independently of blnPartBTIB2, so PartB_TI3 can be written
            // alongside either PartB_TI or PartB_TI2. It is built only when cbo22provisionFlag
            // reads exactly "Yes".
            if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                ITR7.PartB_TI3 = new PartB_TI3Json();
                // The fully qualified type names used here refer to the same nested types that the
                // aliases at the top of the file reach.
                ITR7.PartB_TI3.ComputationIncChargeable = new global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TI3Json.ComputationIncChargeableJson();
                // The fields of ComputationIncChargeable are fed from the txtPartB3 text boxes,
                // following the same parse, round and checked-cast pattern used earlier.
                ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr = checked((long)Math.Round(Conversion.Val(txtPartB31.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur = checked((long)Math.Round(Conversion.Val(txtPartB32.Text)));
                // ExpDisallowed receives each disallowed expense from its own box.
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed = new PartB_TI3Json.ExpDisallowedJson();
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit = checked((long)Math.Round(Conversion.Val(txtPartB33i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow = checked((long)Math.Round(Conversion.Val(txtPartB33ii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset = checked((long)Math.Round(Conversion.Val(txtPartB33iii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri = checked((long)Math.Round(Conversion.Val(txtPartB33iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp = checked((long)Math.Round(Conversion.Val(txtPartB33v.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40 = checked((long)Math.Round(Conversion.Val(txtPartB33vi.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A = checked((long)Math.Round(Conversion.Val(txtPartB33vii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A = checked((long)Math.Round(Conversion.Val(txtPartB33viii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall = checked((long)Math.Round(Conversion.Val(txtPartB33ix.Text)));
                // TotExpDisall is read from txttotalPartB33x, not summed from the disallowed
                // expenses above.
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall = checked((long)Math.Round(Conversion.Val(txttotalPartB33x.Text)));
                // Additions follows the same pattern as the disallowed expenses, with TotAdditions
                // read from txttotalPartB34vi.
                ITR7.PartB_TI3.ComputationIncChargeable.Additions = new global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TI3Json.AdditionsJson();
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI = checked((long)Math.Round(Conversion.Val(txtPartB34i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail = checked((long)Math.Round(Conversion.Val(txtPartB34ii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122 = checked((long)Math.Round(Conversion.Val(txtPartB34iii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B = checked((long)Math.Round(Conversion.Val(txtPartB34iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B = checked((long)Math.Round(Conversion.Val(txtPartB34v.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome = checked((long)Math.Round(Conversion.Val(txtIncTaxAct.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions = checked((long)Math.Round(Conversion.Val(txttotalPartB34vi.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114 = checked((long)Math.Round(Conversion.Val(txtPartB35.Text)));
                // SumTotal is also taken as displayed in txtSumPartB36.
                ITR7.PartB_TI3.ComputationIncChargeable.SumTotal = checked((long)Math.Round(Conversion.Val(txtSumPartB36.Text)));
                // IncNotForming holds the house property, business, capital gain and other-source
                // amounts. Its Total is read from txtPartB37v.
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming = new PartB_TI3Json.IncNotFormingJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP = checked((long)Math.Round(Conversion.Val(txtPartB37i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP = checked((long)Math.Round(Conversion.Val(txtPartB37ii.Text)));
                // The capital-gain buckets for PartB_TI3 have their own T3 text boxes. The totals
                // come from the txtPartB37iii boxes.
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain = new PartB_TI3Json.CapGainJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm = new PartB_TI3Json.ShortTermJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm15Per = checked((long)Math.Round(Conversion.Val(txtT3STCG15Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm20Per = checked((long)Math.Round(Conversion.Val(txtT3STCG20Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per = checked((long)Math.Round(Conversion.Val(txtT3STCG30Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate = checked((long)Math.Round(Conversion.Val(txtT3STCGApp.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(txtT3STCGDTAA.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm = checked((long)Math.Round(Conversion.Val(txtPartB37iiia.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm = new PartB_TI3Json.LongTermJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm10Per = checked((long)Math.Round(Conversion.Val(txtT3LTCG10Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm12_5Per = checked((long)Math.Round(Conversion.Val(txtT3LTCG125Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm20Per = checked((long)Math.Round(Conversion.Val(txtT3LTCG20Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA = checked((long)Math.Round(Conversion.Val(txtT3LTCGDTAA.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm = checked((long)Math.Round(Conversion.Val(txtPartB37iiib.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal = checked((long)Math.Round(Conversion.Val(txtPartB37iiic.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal = checked((long)Math.Round(Conversion.Val(txtPartB37iiic.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH = checked((long)Math.Round(Conversion.Val(txtPartB37iiid.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains = checked((long)Math.Round(Conversion.Val(txtPartB37iiie.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS = checked((long)Math.Round(Conversion.Val(txtPartB37iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total = checked((long)Math.Round(Conversion.Val(txtPartB37v.Text)));
                // The closing PartB_TI3 amounts, covering loss set-off, total income and the
                // special-rate, donation and section amounts, are copied one box each.
                ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff = checked((long)Math.Round(Conversion.Val(txtPartB38.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.TotalInc = checked((long)Math.Round(Conversion.Val(txtPartB39.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec = checked((long)Math.Round(Conversion.Val(txtPartB310.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation = checked((long)Math.Round(Conversion.Val(txtPartB311.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI = checked((long)Math.Round(Conversion.Val(txtPartB312.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13 = checked((long)Math.Round(Conversion.Val(txtPartB313.Text)));
            }            
            //'PartB_TTI
            ITR7.PartB_TTI = new PartB_TTIJson();
            // PartB_TTI is created on every call, whichever income schedule was filled above. This
            // Part B tax computation is always rebuilt.
            ITR7.PartB_TTI.ComputationOfTaxLiability = new ComputationOfTaxLiabilityJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI = new ComputationOfTaxLiabilityJson.TaxPayableOnTIJson();
            // The tax amounts take a different route to a whole number. Val parses the text,
            // Math.Round with 0 digits rounds halves to even, and the result is turned into text
            // and then into a long. For example, 1234.5 rounds to 1234 and is stored as 1234.
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtNormalRateTax.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtSplRateTax.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTaxOnAnonymousDonations.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTaxIncChargUs115BBI.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTaxOnMaxMarginalRate.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtRebate.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTaxPayableOnTotalIncome.Text), 0)));
            // The surcharge parts and TotalSurcharge are each read from their own boxes;
            // TotalSurcharge is not added up here.
            ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtSurcharge25.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtSurcharge.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTotSurcharge.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtEduCess.Text), 0)));
            // GrossTaxLiability, the relief amounts and NetTaxLiability are copied exactly as
            // shown on the form. No subtraction is done in this method.
            ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtGrossTaxLiability.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief = new ComputationOfTaxLiabilityJson.TaxReliefJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90 = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtRelief90.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91 = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtRelief91.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTotalRelief.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtNetTaxLiability.Text), 0)));
            // IntrstPay collects the interest and late-fee amounts. Its TotalIntrstPay is read
            // from txtTotalInterest rather than summed.
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay = new ComputationOfTaxLiabilityJson.IntrstPayJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtInt234A.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtInt234B.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtInt234C.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtInt234F.Text), 0)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTotalInterest.Text), 0)));
            // AggregateTaxInterestLiability is taken from txtAggregateLiability as displayed.
            ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtAggregateLiability.Text), 0)));
            ITR7.PartB_TTI.TaxPaid = new TaxPaidJson();
            // The payment amounts and TotalTaxesPaid come from separate boxes, so the stored total
            // reflects the form's own figure.
            ITR7.PartB_TTI.TaxPaid.TaxesPaid = new TaxPaidJson.TaxesPaidJson();
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtAdvTaxPaid.Text), 0)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTDSPaid.Text), 0)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTCSPaid.Text), 0)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtSATaxPaid.Text), 0)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTotalTaxesPaid.Text), 0)));
            // BalTaxPayable and RefundDue are read independently from txtTaxPayable and txtRefund.
            // Which of them is non-zero depends entirely on what the form shows.
            ITR7.PartB_TTI.TaxPaid.BalTaxPayable = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtTaxPayable.Text), 0)));
            ITR7.PartB_TTI.Refund = new RefundJson();
            ITR7.PartB_TTI.Refund.RefundDue = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtRefund.Text), 0)));
            ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc = Conversions.ToLong(Conversions.ToString(Math.Round(Conversion.Val(this.txtNetTaxPyblOn115TDInc.Text), 0)));
            ITR7.PartB_TTI.Refund.BankAccountDtls = new RefundJson.BankAccountDtlsJson();
            // IIf returns an object, which is converted to text. Only the exact text "Yes" gives
            // "Y"; anything else, including a blank combo, gives "N".
            ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.cboBankFlag.Text, "Yes", false) == 0, "Y", "N"));

            // The domestic bank list is always created. It stays empty when the bank grid has no
            // filled rows.
            ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails = new List<RefundJson.BankAccountDtlsJson.BankDetailTypeJson>();

            // The loop reads one bank row per iteration, up to the last filled row, and appends
            // one entry for each.
            int loopTo2 = checked(sprSchBA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo2; i = checked(i + 1))
            {
                var objBankDetail = new RefundJson.BankAccountDtlsJson.BankDetailTypeJson();
                // The grid columns are read in a fixed order: 0 IFSC, 1 bank name, 2 account
                // number, 3 account type, 4 use-for-refund. Text values are trimmed of surrounding
                // spaces.
                objBankDetail.IFSCCode = Strings.Trim(sprSchBA_Sheet1.Cells[i, 0].Text);
                objBankDetail.BankName = Strings.Trim(sprSchBA_Sheet1.Cells[i, 1].Text);
                objBankDetail.BankAccountNo = Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text);
                // Columns 3 and 4 take the cell Value converted to text, rather than the displayed
                // Text used for the first three columns, and then trim it.
                objBankDetail.AccountType = Strings.Trim(Conversions.ToString(sprSchBA_Sheet1.Cells[i, 3].Value));
                objBankDetail.UseForRefund = Strings.Trim(Conversions.ToString(sprSchBA_Sheet1.Cells[i, 4].Value));
                ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails.Add(objBankDetail); 
            }
            // The foreign bank list is created only when that grid has at least one filled row.
            // Otherwise ForeignBankDetails is not assigned on the freshly created BankAccountDtls.
            if (sprBankForeign_Sheet1.NonEmptyRowCount > 0)
            {                
                ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails = new List<global::BriteRex.API21.ITR7U_25MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson>();
                int loopTo3 = checked(sprBankForeign_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo3; i = checked(i + 1))
                {                    
                    var objBankForeignDetailsJson = new RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson();
                    // Unlike the domestic rows, the foreign SWIFT code, bank name and IBAN are
                    // copied without trimming.
                    objBankForeignDetailsJson.SWIFTCode = sprBankForeign_Sheet1.Cells[i, 0].Text;
                    objBankForeignDetailsJson.BankName = sprBankForeign_Sheet1.Cells[i, 1].Text;
                    // The country cell is split on hyphens, and the part after the first hyphen is
                    // kept. For example, "X-Y" gives "Y", and "X-Y-Z" also gives "Y". Text without
                    // a hyphen leaves CountryCode unassigned.
                    if (sprBankForeign_Sheet1.Cells[i, 2].Text.Contains("-") == true)
                    {
                        List<string> strs = new List<string>();
                        strs = Strings.Split(sprBankForeign_Sheet1.Cells[i, 2].Text, "-").ToList();
                        objBankForeignDetailsJson.CountryCode = strs[1];
                    }
                    objBankForeignDetailsJson.IBAN = sprBankForeign_Sheet1.Cells[i, 3].Text;
                    ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails.Add(objBankForeignDetailsJson); 
                }
            }
            // The asset flag uses the full words "YES" or "NO" rather than the "Y" or "N" used
            // elsewhere. It is "YES" only when the combo reads exactly "Yes".
            if (Operators.CompareString(cboYNOutsideIndia.Text, "Yes", false) == 0)
            {
                ITR7.PartB_TTI.AssetOutsideIndiaFlg = "YES";
            }
            else
            {
                ITR7.PartB_TTI.AssetOutsideIndiaFlg = "NO";
            }
            
        }
    }
}
