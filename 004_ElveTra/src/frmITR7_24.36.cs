/*
 * Copies the figures a user has entered on this form into the income, tax and refund schedules of
 * a return object that is later serialised as JSON. Nothing is calculated here: totals and
 * sub-totals are read from text boxes that already hold them, so those boxes must be filled before
 * this runs. A form-level flag picks one of two income schedules, a Yes/No combo adds a third, and
 * the tax, payment, bank and foreign-asset part is written whatever was chosen. Numeric text goes
 * through Conversion.Val and becomes a whole long, date text becomes "yyyy-MM-dd", and Yes/No
 * combos become single letters or words. Three spreadsheet grids are read row by row and matched
 * by the key in their first column.
 */
#pragma warning disable
namespace ElveTra;

using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using BriteRex.API21;

public partial class frmITR7_24 : System.Windows.Forms.Form
{
    /// <summary>
    /// Fills the caller's ITR7 object in place. It builds new child objects for each section it
    /// writes, so section data already on ITR7 is replaced, while sections it skips keep whatever
    /// they held. Only one of PartB_TI and PartB_TI2 is written on a call, picked by blnPartBTIB2;
    /// PartB_TI3 is written only when cbo22provisionFlag reads exactly "Yes"; PartB_TTI is written
    /// on every call that reaches the end.
    /// </summary>
    void GenerteScheduleBTI_BTII(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
    {
        // When blnPartBTIB2 is false the first income schedule is built from the form's Part B-TI
        // text boxes and PartB_TI2 is not touched.
        if (!blnPartBTIB2)
        {

            // A fresh PartB_TI is created, so any property not assigned below stays at its type's
            // default instead of keeping a value from an earlier call.
            ITR7.PartB_TI = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson();
            // Each amount follows the same path: Conversion.Val reads the leading numeric part of
            // the text and Math.Round rounds to the nearest whole number, with halves going to the
            // even neighbour. For example "1234.5" gives 1234, "1235.5" gives 1236, empty text
            // gives 0, and "1,500" gives 1, because Val stops at the comma.
            ITR7.PartB_TI.VcCorpusSec11 = (long)Math.Round(Conversion.Val(txtVolContribution.Text));

            ITR7.PartB_TI.VoluntaryContributions = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.VoluntaryContributionsJson();
            // Child objects such as VoluntaryContributions are created before their fields are
            // set, since each one starts out unassigned on the fresh PartB_TI.
            ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC = (long)Math.Round(Conversion.Val(txtVoluntryCorpus.Text));
            ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G = (long)Math.Round(Conversion.Val(txtCorpusDonationUS80G.Text));
            ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G = (long)Math.Round(Conversion.Val(txtCorpusOtherThan80G.Text));
            ITR7.PartB_TI.AggregateIncomeUs1112 = (long)Math.Round(Conversion.Val(txtPreYrAggrIncome.Text));
            ITR7.PartB_TI.AmtForCharitableUs111 = (long)Math.Round(Conversion.Val(txtAmtExemption11C.Text));
            // The approval number box goes through the same Val path as the amounts, so only its
            // leading digits are kept in the long field.
            ITR7.PartB_TI.AmtForCharitableUs111Number = (long)Math.Round(Conversion.Val(txtApprovalNo.Text));

            // The date is written only if the masked text parses as a date. Otherwise
            // AmtForCharitableUs111Date is left unassigned on the new object, so an empty or
            // half-typed mask produces no date at all rather than a failure.
            if (Information.IsDate(mskApprovalDate.Text))
                ITR7.PartB_TI.AmtForCharitableUs111Date = Conversions.ToDate(mskApprovalDate.Text).ToString("yyyy-MM-dd");

            // TIDeductions is created here before its amounts are set. Its TotalDeductions is set
            // further down, after IncToBeApplied.
            ITR7.PartB_TI.TIDeductions = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.TIDeductionsJson();
            ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose = (long)Math.Round(Conversion.Val(txtAmtApplied.Text));
            ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment = (long)Math.Round(Conversion.Val(txtRepaymentOfLoan.Text));
            ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode = (long)Math.Round(Conversion.Val(txtAmtAppliedSpecifiedMode.Text));
            ITR7.PartB_TI.TIDeductions.AmtDeemedForCharitable = (long)Math.Round(Conversion.Val(txtAmtDeemedToBeApplied.Text));

            // The flag is "Y" only when the combo text equals "Yes" exactly; the comparison is
            // binary, so case matters. "yes", blank or any other text gives "N".
            ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag = Operators.CompareString(cboYesno.Text, "Yes", false) == 0 ? "Y" : "N";

            // This date and the Form 10 date below both write DateOfFurnishing, each one only when
            // its own mask holds a valid date. When both hold one, the Form 10 date is the one
            // that is kept.
            if (Information.IsDate(mskDate9A.Text))
                ITR7.PartB_TI.TIDeductions.DateOfFurnishing = Conversions.ToDate(mskDate9A.Text).ToString("yyyy-MM-dd");

            // The accumulated total and its sub-amount are copied as separate boxes; the code does
            // not check that the parts add up to the total.
            ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable = (long)Math.Round(Conversion.Val(txtAmtAccumulatedAmtTotal.Text));
            ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2 = (long)Math.Round(Conversion.Val(txtAmtAccumulated112.Text));
            ITR7.PartB_TI.TIDeductions.IsForm10Furnished = Operators.CompareString(cbofrm10.Text, "Yes", false) == 0 ? "Y" : "N";
            if (Information.IsDate(mskfrm10Date.Text))
                ITR7.PartB_TI.TIDeductions.DateOfFurnishing = Conversions.ToDate(mskfrm10Date.Text).ToString("yyyy-MM-dd");

            // IncToBeApplied belongs to PartB_TI itself, not to TIDeductions, even though it sits
            // between deduction fields here.
            ITR7.PartB_TI.IncToBeApplied = (long)Math.Round(Conversion.Val(txtCorpusNotExemption.Text));
            ITR7.PartB_TI.TIDeductions.TotalDeductions = (long)Math.Round(Conversion.Val(txtTotalDed.Text));
            // The additions block gets its own container, and ExemptionUs11_13Dtl is nested one
            // level deeper inside it.
            ITR7.PartB_TI.TIAdditions = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.TIAdditionsJson();
            ITR7.PartB_TI.TIAdditions.IncChargeableUs115BBI = (long)Math.Round(Conversion.Val(txtIncomeChargeable11B.Text));
            ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.TIAdditionsJson.ExemptionUs11_13DtlJson();
            ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl.AnonymousDonationVC = (long)Math.Round(Conversion.Val(txtIncomeExemptionUs11.Text));
            ITR7.PartB_TI.TIAdditions.IncChargeableUs12_2 = (long)Math.Round(Conversion.Val(txtIncomeChargeableUs12.Text));
            ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA = (long)Math.Round(Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text));
            ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40A3 = (long)Math.Round(Conversion.Val(txtAmtExemption11D2017.Text));
            ITR7.PartB_TI.TIAdditions.IncExp3BUS80G = (long)Math.Round(Conversion.Val(txtIncExp3BUS80G.Text));
            ITR7.PartB_TI.TIAdditions.IncExp1BUS80G = (long)Math.Round(Conversion.Val(txtIncExp1BUS80G.Text));
            ITR7.PartB_TI.TIAdditions.AnyOthrIncome = (long)Math.Round(Conversion.Val(txtExmpnotallowIT.Text));
            // TotalAdditions is read from its own text box rather than summed from the additions
            // above, so it is only as current as the form's own calculation.
            ITR7.PartB_TI.TIAdditions.TotalAdditions = (long)Math.Round(Conversion.Val(txtTotalAddition.Text));

            ITR7.PartB_TI.IncChargeableUs11_4 = (long)Math.Round(Conversion.Val(txtBusinessTrustIncome.Text));
            // The schedule's totals, such as TotalTI here, are read from their own text boxes like
            // every other amount and are not recomputed from the fields they summarise.
            ITR7.PartB_TI.TotalTI = (long)Math.Round(Conversion.Val(txt7Total.Text));
            ITR7.PartB_TI.IncomeFromHP = (long)Math.Round(Conversion.Val(txtHPIncome.Text));
            // ProfBusGain and CapGain are separate child objects. The short-term and long-term
            // capital gain groups are each nested inside CapGain and must be created before they
            // are filled.
            ITR7.PartB_TI.ProfBusGain = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.ProfBusGainJson();
            ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus = (long)Math.Round(Conversion.Val(txtProfitGains.Text));
            ITR7.PartB_TI.CapGain = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.CapGainJson();
            ITR7.PartB_TI.CapGain.ShortTerm = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.CapGainJson.ShortTermJson();
            ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm15Per = (long)Math.Round(Conversion.Val(txtTISTCG15Per.Text));
            ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate = (long)Math.Round(Conversion.Val(txtTISTCGApp.Text));
            ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per = (long)Math.Round(Conversion.Val(txtTISTCG30Per.Text));
            ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA = (long)Math.Round(Conversion.Val(txtTISTCGDTAA.Text));
            ITR7.PartB_TI.CapGain.ShortTerm.TotalShortTerm = (long)Math.Round(Conversion.Val(txtShortTerm.Text));
            ITR7.PartB_TI.CapGain.LongTerm = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.CapGainJson.LongTermJson();
            ITR7.PartB_TI.CapGain.LongTerm.LongTerm10Per = (long)Math.Round(Conversion.Val(txtTILTCG10Per.Text));
            ITR7.PartB_TI.CapGain.LongTerm.LongTerm20Per = (long)Math.Round(Conversion.Val(txtTILTCG20Per.Text));
            ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA = (long)Math.Round(Conversion.Val(txtTILTCGDTAA.Text));
            ITR7.PartB_TI.CapGain.LongTerm.TotalLongTerm = (long)Math.Round(Conversion.Val(txtLongTerm.Text));
            // ShortTermLongTermTotal and the later TotalCapGains assignment both read
            // txtTotalCapGain.
            ITR7.PartB_TI.CapGain.ShortTermLongTermTotal = (long)Math.Round(Conversion.Val(txtTotalCapGain.Text));

            // TotalCapGains is assigned twice in a row. The second assignment, from
            // txtTotalCapGain, is the value that ends up in the object.
            ITR7.PartB_TI.CapGain.CapGains30Per115BBH = (long)Math.Round(Conversion.Val(txtpartB1CGd.Text));
            ITR7.PartB_TI.CapGain.TotalCapGains = (long)Math.Round(Conversion.Val(txtPartB1CGe.Text));

            ITR7.PartB_TI.CapGain.TotalCapGains = (long)Math.Round(Conversion.Val(txtTotalCapGain.Text));
            // Income from other sources is a single total inside its own child object.
            ITR7.PartB_TI.IncFromOS = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TIJson.IncFromOSJson();
            ITR7.PartB_TI.IncFromOS.TotIncFromOS = (long)Math.Round(Conversion.Val(txtIncomFromOtherSources.Text));
            // The closing income lines read each box once. Several have names that differ from
            // their target field, for example GrossIncome comes from txtIncChargbleTotal and
            // TotalIncome from txtGrossTotalIncome.
            ITR7.PartB_TI.TotIncNotPart7And11Abv = (long)Math.Round(Conversion.Val(txtGrossIncome.Text));
            ITR7.PartB_TI.GrossIncome = (long)Math.Round(Conversion.Val(txtIncChargbleTotal.Text));
            ITR7.PartB_TI.CurrentYearLoss = (long)Math.Round(Conversion.Val(txtCurrentYearLoss.Text));
            ITR7.PartB_TI.TotalIncome = (long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text));
            ITR7.PartB_TI.IncChargeableTaxSplRates = (long)Math.Round(Conversion.Val(txtSpecialRateIncome.Text));
            ITR7.PartB_TI.DonationsUs115BBC = (long)Math.Round(Conversion.Val(txtAnonymousDonations.Text));
            ITR7.PartB_TI.IncChargUs115BBIIncld13 = (long)Math.Round(Conversion.Val(txtIncCharge115BBI.Text));
            // This is the last field of the first schedule; nothing more on PartB_TI is set after
            // this branch.
            ITR7.PartB_TI.AggIncothSpecInc115BBI = (long)Math.Round(Conversion.Val(txtAggregateBTI17.Text));
        }
        else
        {
            // When blnPartBTIB2 is true the second income schedule is built instead, and PartB_TI
            // is left as it was before the call.
            ITR7.PartB_TI2 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI2Json();
            ITR7.PartB_TI2.TotExemptionUs10_21to29 = (long)Math.Round(Conversion.Val(txtExmpIncomeUS1021.Text));
            // The grid is read for row indices 0 to NonEmptyRowCount - 1. With a count of zero the
            // bound is -1 and the loop body never runs, so every per-section exemption stays
            // unassigned and only the total from the text box is written.
            var loopTo = sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1;
            // The counter is reset to 0 before each of the four loops in this method, because they
            // all use the same variable.
            i = 0;
            object rowKey;
            // Each row holds a section key in column 0 and its amount in column 1.
            while (i <= loopTo)
            {
                // The key is compared as an object, so a cell holding a string, a number or
                // nothing can be tested without a cast.
                rowKey = sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value;
                // A row counts only if its key matches one of these strings exactly, case
                // included. Rows with any other key are skipped without error. If two rows share a
                // key, the later row's amount wins because it is assigned last.
                if (Operators.ConditionalCompareObjectEqual(rowKey, "ExemptionUs1021", false))
                    ITR7.PartB_TI2.ExemptionUs1021 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(rowKey, "ExemptionUs10_23A", false))
                    ITR7.PartB_TI2.ExemptionUs10_23A = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(rowKey, "ExemptionUs10_23AAA", false))
                    ITR7.PartB_TI2.ExemptionUs10_23AAA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(rowKey, "ExemptionUs10_23B", false))
                    ITR7.PartB_TI2.ExemptionUs10_23B = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(rowKey, "ExemptionUs10_23EC", false))
                    ITR7.PartB_TI2.ExemptionUs10_23EC = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(rowKey, "ExemptionUs10_23ED", false))
                    ITR7.PartB_TI2.ExemptionUs10_23ED = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(rowKey, "ExemptionUs10_23EE", false))
                    ITR7.PartB_TI2.ExemptionUs10_23EE = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(rowKey, "ExemptionUs10_29A", false))
                    ITR7.PartB_TI2.ExemptionUs10_29A = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value)));
                // The checked increment would throw on overflow instead of wrapping around to a
                // negative index.
                i = checked(i + 1);
            }

            // The second grid follows the same key-in-column-0, amount-in-column-1 layout and
            // fills a different set of exemption fields. Its total also comes from a separate text
            // box rather than from the rows.
            ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47 = (long)Math.Round(Conversion.Val(txtExmptIncomeUS1023C.Text));
            // As with the first grid, a grid with no data rows gives a bound of -1 and skips the
            // loop.
            var loopTo1 = sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            while (i <= loopTo1)
            {
                // A row whose key is not in the list below adds nothing to the object.
                object sectionKey = sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value;
                // Matching here is exact and case-sensitive too, and a repeated key leaves the
                // amount from the last such row.
                if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_23Ciiiab", false))
                    ITR7.PartB_TI2.ExemptionUs10_23Ciiiab = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_23Ciiiac", false))
                    ITR7.PartB_TI2.ExemptionUs10_23Ciiiac = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_23Ciiiad", false))
                    ITR7.PartB_TI2.ExemptionUs10_23Ciiiad = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_23Ciiiae", false))
                    ITR7.PartB_TI2.ExemptionUs10_23Ciiiae = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_23D", false))
                    ITR7.PartB_TI2.ExemptionUs10_23D = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_23DA", false))
                    ITR7.PartB_TI2.ExemptionUs10_23DA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_23FB", false))
                    ITR7.PartB_TI2.ExemptionUs10_23FB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_24", false))
                    ITR7.PartB_TI2.ExemptionUs10_24 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_46", false))
                    ITR7.PartB_TI2.ExemptionUs10_46 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                else if (Operators.ConditionalCompareObjectEqual(sectionKey, "ExemptionUs10_47", false))
                    ITR7.PartB_TI2.ExemptionUs10_47 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value)));
                // Advances to the next row of the second grid.
                i = checked(i + 1);
            }
            // The remaining PartB_TI2 scalars are read from their own "t2"-style text boxes,
            // separate from the first schedule's controls.
            ITR7.PartB_TI2.IncomeChargeable11_3 = (long)Math.Round(Conversion.Val(txtIncChagbleUS113.Text));
            ITR7.PartB_TI2.ExemptionUs13_A = (long)Math.Round(Conversion.Val(txtIncChrgbleUS13A.Text));
            ITR7.PartB_TI2.ExemptionUs13_B = (long)Math.Round(Conversion.Val(txtIncChrgbleUS13B.Text));
            ITR7.PartB_TI2.VoluntaryContributions = (long)Math.Round(Conversion.Val(txtt2VoluntaryContributions.Text));
            ITR7.PartB_TI2.IncomeFromHP = (long)Math.Round(Conversion.Val(txtBt2IncomeFromHP.Text));
            // PartB_TI2's capital gain, short-term and long-term groups use the PartB_TI2 JSON
            // types, which are nested differently from the PartB_TI versions.
            ITR7.PartB_TI2.ProfBusGain = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI2Json.ProfBusGainJson();
            ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus = (long)Math.Round(Conversion.Val(txtt2ProfBusGain.Text));
            ITR7.PartB_TI2.CapGain = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI2Json.CapGainJson();
            // The short-term group is created before its four rate buckets and total are copied
            // in.
            ITR7.PartB_TI2.CapGain.ShortTerm = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI2Json.ShortTermJson();
            ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm15Per = (long)Math.Round(Conversion.Val(txtT2STCG15Per.Text));
            ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per = (long)Math.Round(Conversion.Val(txtT2STCG30Per.Text));
            ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate = (long)Math.Round(Conversion.Val(txtT2STCGApp.Text));
            ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA = (long)Math.Round(Conversion.Val(txtT2STCGDTAA.Text));
            ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm = (long)Math.Round(Conversion.Val(txtT2STCG.Text));
            ITR7.PartB_TI2.CapGain.LongTerm = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI2Json.LongTermJson();
            ITR7.PartB_TI2.CapGain.LongTerm.LongTerm10Per = (long)Math.Round(Conversion.Val(txtT2LTCG10Per.Text));
            ITR7.PartB_TI2.CapGain.LongTerm.LongTerm20Per = (long)Math.Round(Conversion.Val(txtT2LTCG20Per.Text));
            ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA = (long)Math.Round(Conversion.Val(txtT2LTCGDTAA.Text));
            ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm = (long)Math.Round(Conversion.Val(txtT2LTCG.Text));
            // TotalCapGains here reads txtTotalCapGain, the same box that the first schedule's
            // capital gain totals read.
            ITR7.PartB_TI2.CapGain.TotalCapGains = (long)Math.Round(Conversion.Val(txtTotalCapGain.Text));
            ITR7.PartB_TI2.IncFromOS = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI2Json.IncFromOSJson();
            ITR7.PartB_TI2.IncFromOS.TotIncFromOS = (long)Math.Round(Conversion.Val(txtT2OS.Text));
            ITR7.PartB_TI2.TotIncNotPart7And11Abv = (long)Math.Round(Conversion.Val(txtt2TotIncNotPart7And11Abv.Text));
            ITR7.PartB_TI2.GrossIncome = (long)Math.Round(Conversion.Val(txtt2GrossIncome.Text));
            ITR7.PartB_TI2.CurrentYearLoss = (long)Math.Round(Conversion.Val(txtt2CurrentYearLoss.Text));
            // GrossTotalIncome comes from its own box, separate from GrossIncome on the line
            // above.
            ITR7.PartB_TI2.GrossTotalIncome = (long)Math.Round(Conversion.Val(txtt2GrossTotalIncome.Text));
            ITR7.PartB_TI2.IncChargeableTaxSplRates = (long)Math.Round(Conversion.Val(txtt2IncChargeableTaxSplRates.Text));
            // Net agricultural or other income used for the rate is copied as a single amount; any
            // rebate figure comes later in the tax section.
            ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate = (long)Math.Round(Conversion.Val(txtNetAgriculturalIncome.Text));
            ITR7.PartB_TI2.AggregateIncome = (long)Math.Round(Conversion.Val(txtt2AggregateIncome.Text));
            // This is the last field of the second schedule. After this the two branches join
            // again.
            ITR7.PartB_TI2.IncChrgbleMaxMarginalRates = (long)Math.Round(Conversion.Val(txtt2IncChrgbleMaxMarginalRates.Text));
        }

        // The third schedule is added only when the combo text is exactly "Yes". Otherwise
        // PartB_TI3 is not touched, and whatever it held before the call stays.
        if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
        {
            // A fresh PartB_TI3 and a ComputationIncChargeable container are created, so every
            // nested group below has to be created as well before it is used.
            ITR7.PartB_TI3 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI3Json();
            ITR7.PartB_TI3.ComputationIncChargeable = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI3Json.ComputationIncChargeableJson();

            // Fields in this section come from text boxes named after the form's Part B rows, for
            // example txtPartB33i for the first disallowed expense.
            ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr = (long)Math.Round(Conversion.Val(txtPartB31.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur = (long)Math.Round(Conversion.Val(txtPartB32.Text));
            // The disallowed-expense group has nine items and a total, and the total is read from
            // txttotalPartB33x rather than added up here.
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI3Json.ExpDisallowedJson();
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit = (long)Math.Round(Conversion.Val(txtPartB33i.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow = (long)Math.Round(Conversion.Val(txtPartB33ii.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset = (long)Math.Round(Conversion.Val(txtPartB33iii.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri = (long)Math.Round(Conversion.Val(txtPartB33iv.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp = (long)Math.Round(Conversion.Val(txtPartB33v.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40 = (long)Math.Round(Conversion.Val(txtPartB33vi.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A = (long)Math.Round(Conversion.Val(txtPartB33vii.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A = (long)Math.Round(Conversion.Val(txtPartB33viii.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall = (long)Math.Round(Conversion.Val(txtPartB33ix.Text));
            // TotExpDisall can disagree with the sum of the nine items above if the text box has
            // not been refreshed.
            ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall = (long)Math.Round(Conversion.Val(txttotalPartB33x.Text));

            // The additions group is created next; it is a separate object from the disallowed
            // expenses.
            ITR7.PartB_TI3.ComputationIncChargeable.Additions = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI3Json.AdditionsJson();

            ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI = (long)Math.Round(Conversion.Val(txtPartB34i.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail = (long)Math.Round(Conversion.Val(txtPartB34ii.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122 = (long)Math.Round(Conversion.Val(txtPartB34iii.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B = (long)Math.Round(Conversion.Val(txtPartB34iv.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B = (long)Math.Round(Conversion.Val(txtPartB34v.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome = (long)Math.Round(Conversion.Val(txtIncTaxAct.Text));
            // TotAdditions is likewise read from its own box.
            ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions = (long)Math.Round(Conversion.Val(txttotalPartB34vi.Text));

            // IncChargSec114 and SumTotal are plain fields on ComputationIncChargeable, set
            // between the additions and the income-not-forming group.
            ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114 = (long)Math.Round(Conversion.Val(txtPartB35.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.SumTotal = (long)Math.Round(Conversion.Val(txtSumPartB36.Text));
            // The income-not-forming group nests its own capital gain object, which in turn holds
            // short-term and long-term objects.
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI3Json.IncNotFormingJson();
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP = (long)Math.Round(Conversion.Val(txtPartB37i.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP = (long)Math.Round(Conversion.Val(txtPartB37ii.Text));
            // CapGain, ShortTerm and LongTerm use the PartB_TI3 JSON types and are created in that
            // order.
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI3Json.CapGainJson();
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI3Json.ShortTermJson();
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm15Per = (long)Math.Round(Conversion.Val(txtT3STCG15Per.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per = (long)Math.Round(Conversion.Val(txtT3STCG30Per.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate = (long)Math.Round(Conversion.Val(txtT3STCGApp.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA = (long)Math.Round(Conversion.Val(txtT3STCGDTAA.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm = (long)Math.Round(Conversion.Val(txtPartB37iiia.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TI3Json.LongTermJson();
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm10Per = (long)Math.Round(Conversion.Val(txtT3LTCG10Per.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm20Per = (long)Math.Round(Conversion.Val(txtT3LTCG20Per.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA = (long)Math.Round(Conversion.Val(txtT3LTCGDTAA.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm = (long)Math.Round(Conversion.Val(txtPartB37iiib.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal = (long)Math.Round(Conversion.Val(txtPartB37iiic.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal = (long)Math.Round(Conversion.Val(txtPartB37iiic.Text));
            // The 115BBH amount and TotalCapGains come from their own boxes, one for each line of
            // the form.
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH = (long)Math.Round(Conversion.Val(txtPartB37iiid.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains = (long)Math.Round(Conversion.Val(txtPartB37iiie.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS = (long)Math.Round(Conversion.Val(txtPartB37iv.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total = (long)Math.Round(Conversion.Val(txtPartB37v.Text));
            // The loss to be set off and the total income are copied as entered, with no check
            // between them.
            ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff = (long)Math.Round(Conversion.Val(txtPartB38.Text));
            // TotalInc is read as entered; it is not computed from the amounts above.
            ITR7.PartB_TI3.ComputationIncChargeable.TotalInc = (long)Math.Round(Conversion.Val(txtPartB39.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec = (long)Math.Round(Conversion.Val(txtPartB310.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation = (long)Math.Round(Conversion.Val(txtPartB311.Text));
            ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI = (long)Math.Round(Conversion.Val(txtPartB312.Text));
            // This is the last field of the third schedule.
            ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13 = (long)Math.Round(Conversion.Val(txtPartB313.Text));
        }

        // The tax computation section is rebuilt on every call, whichever income schedules were
        // written before it.
        ITR7.PartB_TTI = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson();
        ITR7.PartB_TTI.ComputationOfTaxLiability = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson();
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxPayableOnTIJson();
        // The tax figures take a different route from the income figures: the double from Val is
        // turned into a string and then parsed by Conversions.ToLong rather than passed to
        // Math.Round. Empty text still gives 0.
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNormalRateTax.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSplRateTax.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxOnAnonymousDonations.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxIncChargUs115BBI.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxOnMaxMarginalRate.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRebate.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text)));
        // Both surcharges and their total are separate boxes; TotalSurcharge is not computed from
        // them here.
        ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSurcharge25.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSurcharge.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotSurcharge.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEduCess.Text)));
        // GrossTaxLiability is copied as entered and is not checked against tax, surcharge and
        // cess.
        ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text)));
        // Relief under the two sections and their total sit in their own child object.
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxReliefJson();
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRelief90.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRelief91.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalRelief.Text)));
        // NetTaxLiability is read directly from its box, like the totals above it.
        ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text)));
        // The interest and fee group holds four items plus a total, all read from separate boxes.
        ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.IntrstPayJson();
        ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234A.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234B.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234C.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234F.Text)));
        ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalInterest.Text)));
        // The aggregate liability is the last field of ComputationOfTaxLiability.
        ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtAggregateLiability.Text)));

        // TaxPaid holds the taxes-paid group and the balance payable.
        ITR7.PartB_TTI.TaxPaid = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.TaxPaidJson();
        ITR7.PartB_TTI.TaxPaid.TaxesPaid = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.TaxPaidJson.TaxesPaidJson();
        ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text)));
        ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTDSPaid.Text)));
        ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTCSPaid.Text)));
        ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSATaxPaid.Text)));
        // The total of taxes paid is read from txtTotalTaxesPaid, not added from the four payment
        // boxes above.
        ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text)));
        // BalTaxPayable sits on TaxPaid, beside the taxes-paid group and not inside it.
        ITR7.PartB_TTI.TaxPaid.BalTaxPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxPayable.Text)));

        // The refund block holds the refund figures and the bank details below.
        ITR7.PartB_TTI.Refund = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.RefundJson();
        ITR7.PartB_TTI.Refund.RefundDue = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRefund.Text)));
        // NetTaxPyblOn115TDInc is stored under Refund, next to RefundDue.
        ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNetTaxPyblOn115TDInc.Text)));
        ITR7.PartB_TTI.Refund.BankAccountDtls = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson();
        // The bank flag is "Y" only for an exact, case-sensitive "Yes"; anything else gives "N".
        ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag = Operators.CompareString(cboBankFlag.Text, "Yes", false) == 0 ? "Y" : "N";
        // The domestic bank list is created even when the grid has no rows, so the output gets an
        // empty list rather than no list.
        ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson>();

        // One bank entry is added per row from 0 to NonEmptyRowCount - 1, in grid order.
        var loopTo2 = sprSchBA_Sheet1.NonEmptyRowCount - 1;
        i = 0;
        while (i <= loopTo2)
        {
            // A new object per row keeps every list entry separate.
            var bankDetail = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson();
            // Domestic bank cells are read from Text and trimmed, so leading and trailing spaces
            // are not stored.
            bankDetail.IFSCCode = Strings.Trim(sprSchBA_Sheet1.Cells[i, 0].Text);
            bankDetail.BankName = Strings.Trim(sprSchBA_Sheet1.Cells[i, 1].Text);
            bankDetail.BankAccountNo = Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text);
            // Account type comes from the cell's Value rather than its Text, converted to a string
            // and then trimmed.
            bankDetail.AccountType = Strings.Trim(Conversions.ToString(sprSchBA_Sheet1.Cells[i, 3].Value));
            // Rows are added without checks for blanks or duplicates, so every row in range
            // becomes an entry.
            ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails.Add(bankDetail);
            i = checked(i + 1);
        }

        // Unlike the domestic list, the foreign bank list is created only when the grid has rows.
        // With none, ForeignBankDetails stays unassigned.
        if (sprBankForeign_Sheet1.NonEmptyRowCount > 0)
        {
            // A new list is created, so foreign bank entries from an earlier call are not carried
            // over.
            ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson>();
            var loopTo3 = sprBankForeign_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            while (i <= loopTo3)
            {
                // Each foreign row becomes its own entry, read from four columns.
                var foreignBank = new BriteRex.API21.ITR7_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson();
                // Foreign bank cells are copied from Text without trimming.
                foreignBank.SWIFTCode = sprBankForeign_Sheet1.Cells[i, 0].Text;
                foreignBank.BankName = sprBankForeign_Sheet1.Cells[i, 1].Text;
                // The country cell is split on "-" and only the second piece is stored. For
                // example "AB-CD" gives "CD", and "A-B-C" gives "B". Text with no hyphen leaves
                // CountryCode unassigned.
                if (sprBankForeign_Sheet1.Cells[i, 2].Text.Contains("-"))
                    foreignBank.CountryCode = Strings.Split(sprBankForeign_Sheet1.Cells[i, 2].Text, "-", -1, CompareMethod.Binary)[1];
                // The IBAN is copied as typed from column 3.
                foreignBank.IBAN = sprBankForeign_Sheet1.Cells[i, 3].Text;
                // Entries are added in grid row order.
                ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails.Add(foreignBank);
                i = checked(i + 1);
            }
        }

        // Unlike the other flags, this one is written as the full words "YES" or "NO". Only the
        // exact text "Yes" gives "YES".
        if (Operators.CompareString(cboYNOutsideIndia.Text, "Yes", false) == 0)
            ITR7.PartB_TTI.AssetOutsideIndiaFlg = "YES";
        else
            ITR7.PartB_TTI.AssetOutsideIndiaFlg = "NO";
    }
}
