/*
 * Copies the computation-of-income and tax schedules from this form's controls into the ITR7
 * return object passed in, turning each field's text into a whole number. A form flag,
 * blnPartBTIB2, decides which income schedule gets built: PartB_TI, or PartB_TI2 together with its
 * two exemption grids. PartB_TI3 is added only when the provision combo box says "Yes". PartB_TTI
 * (tax, interest, taxes paid, refund and bank accounts) is always built last. Nothing is summed or
 * checked here: every total is read from its own box, so the totals in the output match their
 * parts only if the form already held matching values.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills ITR7 in place by creating each nested schedule object and then setting its
        /// members, so ITR7 must not be null when called. The method reads and writes the
        /// form-level counter i, which is not declared here. Every numeric field uses
        /// Conversion.Val, which reads only the leading numeric part of the text and gives 0 for
        /// empty or non-numeric text. For example "12,500" becomes 12 because the comma stops
        /// parsing, and " 1 250" becomes 1250 because Val skips spaces.
        /// </summary>
        private void GenerteScheduleBTI_BTII(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Only one of PartB_TI and PartB_TI2 is created on each call, and the branch not taken
            // leaves its schedule unassigned by this method. This lets the same button produce
            // either form layout from one shared flag.
            if (!blnPartBTIB2)
            {
                // The schedule object has to exist before any of its members can be set; each
                // nested object below is created for the same reason, just before its first member
                // is written.
                ITR7.PartB_TI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson();

                // This shows the conversion used throughout the PartB_TI branch. Val gives a
                // double, Math.Round rounds a .5 midpoint to the even neighbour, and
                // Convert.ToInt64 gives a long. So "2.5" becomes 2 and "3.5" becomes 4. A value
                // outside the long range throws OverflowException and stops the whole export
                // partway through.
                ITR7.PartB_TI.VcCorpusSec11 = Convert.ToInt64(Math.Round(Conversion.Val(txtVolContribution.Text)));
                // The voluntary-contributions breakdown is a separate nested object, which holds
                // the total and its two corpus parts. The corpus figure just above is stored on
                // PartB_TI itself and not inside this object.
                ITR7.PartB_TI.VoluntaryContributions = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.VoluntaryContributionsJson();

                // The total is read as typed and is not recomputed from the two corpus amounts
                // that follow it.
                ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC = Convert.ToInt64(Math.Round(Conversion.Val(txtVoluntryCorpus.Text)));
                ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G = Convert.ToInt64(Math.Round(Conversion.Val(txtCorpusDonationUS80G.Text)));
                ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G = Convert.ToInt64(Math.Round(Conversion.Val(txtCorpusOtherThan80G.Text)));
                // Each of these lines maps one text box to one JSON member. The box names and
                // member names do not always line up, so when moving a field, check this mapping
                // rather than the control label.
                ITR7.PartB_TI.AggregateIncomeUs1112 = Convert.ToInt64(Math.Round(Conversion.Val(txtPreYrAggrIncome.Text)));
                ITR7.PartB_TI.AmtForCharitableUs111 = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtExemption11C.Text)));
                // The approval number also goes through Val, so only its leading digits are kept.
                // An entry that starts with letters becomes 0, and one with digits, then letters,
                // then more digits keeps only the first run of digits.
                ITR7.PartB_TI.AmtForCharitableUs111Number = Convert.ToInt64(Math.Round(Conversion.Val(txtApprovalNo.Text)));

                // IsDate guards the conversion. An empty or half-filled mask is skipped, and the
                // approval date is then not assigned at all, rather than stopping the export.
                if (Information.IsDate(mskApprovalDate.Text))
                {
                    // Whatever format the mask uses for display, the value is written out as
                    // year-month-day with a four-digit year and two-digit month and day.
                    ITR7.PartB_TI.AmtForCharitableUs111Date = Conversions.ToDate(mskApprovalDate.Text).ToString("yyyy-MM-dd");
                }

                // The deductions object is created here, before the date checks below, because
                // those checks write into it as well.
                ITR7.PartB_TI.TIDeductions = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.TIDeductionsJson();

                // The application, repayment, specified-mode and deemed amounts are copied as
                // separate figures. Their sum is not worked out here; the total is read later from
                // txtTotalDed.
                ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtApplied.Text)));
                ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment = Convert.ToInt64(Math.Round(Conversion.Val(txtRepaymentOfLoan.Text)));
                ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtAppliedSpecifiedMode.Text)));
                ITR7.PartB_TI.TIDeductions.AmtDeemedForCharitable = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtDeemedToBeApplied.Text)));
                // The compare is binary (the third argument is false), so it is case-sensitive.
                // Only the exact text "Yes" gives "Y"; "yes", "YES" or an empty combo all give
                // "N".
                ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag = Operators.CompareString(cboYesno.Text, "Yes", false) == 0 ? "Y" : "N";

                // The section 9A furnishing date is written only when the mask holds a text that
                // can be read as a date.
                if (Information.IsDate(mskDate9A.Text))
                {
                    ITR7.PartB_TI.TIDeductions.DateOfFurnishing = Conversions.ToDate(mskDate9A.Text).ToString("yyyy-MM-dd");
                }

                // The accumulated total and the amount under section 11(2) are taken from their
                // own boxes and are not compared with each other here.
                ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtAccumulatedAmtTotal.Text)));
                ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2 = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtAccumulated112.Text)));
                // This uses the same exact, case-sensitive "Yes" test as the flag above, and turns
                // the combo text into the single-letter Y/N form.
                ITR7.PartB_TI.TIDeductions.IsForm10Furnished = Operators.CompareString(cbofrm10.Text, "Yes", false) == 0 ? "Y" : "N";

                // The Form 10 date uses the same IsDate guard and the same year-month-day output
                // format as the other date fields.
                if (Information.IsDate(mskfrm10Date.Text))
                {
                    ITR7.PartB_TI.TIDeductions.DateOfFurnishing = Conversions.ToDate(mskfrm10Date.Text).ToString("yyyy-MM-dd");
                }

                // This value is set on PartB_TI itself, not on TIDeductions, even though it sits
                // among the deduction lines.
                ITR7.PartB_TI.IncToBeApplied = Convert.ToInt64(Math.Round(Conversion.Val(txtCorpusNotExemption.Text)));
                // The deductions total comes straight from txtTotalDed, so it must already have
                // been filled before this method runs for it to agree with the lines above.
                ITR7.PartB_TI.TIDeductions.TotalDeductions = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalDed.Text)));

                // The additions block groups amounts that are added back to income. As with
                // deductions, its total comes from txtTotalAddition and is not added up here.
                ITR7.PartB_TI.TIAdditions = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.TIAdditionsJson();

                ITR7.PartB_TI.TIAdditions.IncChargeableUs115BBI = Convert.ToInt64(Math.Round(Conversion.Val(txtIncomeChargeable11B.Text)));
                // The exemption detail object has to be created before AnonymousDonationVC can be
                // set on the next line.
                ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.TIAdditionsJson.ExemptionUs11_13DtlJson();

                // Only the anonymous-donation member of the exemption detail is filled in this
                // branch.
                ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl.AnonymousDonationVC = Convert.ToInt64(Math.Round(Conversion.Val(txtIncomeExemptionUs11.Text)));
                ITR7.PartB_TI.TIAdditions.IncChargeableUs12_2 = Convert.ToInt64(Math.Round(Conversion.Val(txtIncomeChargeableUs12.Text)));
                ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text)));
                ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40A3 = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtExemption11D2017.Text)));
                ITR7.PartB_TI.TIAdditions.IncExp3BUS80G = Convert.ToInt64(Math.Round(Conversion.Val(txtIncExp3BUS80G.Text)));
                ITR7.PartB_TI.TIAdditions.IncExp1BUS80G = Convert.ToInt64(Math.Round(Conversion.Val(txtIncExp1BUS80G.Text)));
                ITR7.PartB_TI.TIAdditions.AnyOthrIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtExmpnotallowIT.Text)));
                // This is the additions total taken from the form, and it is not checked against
                // the individual addition lines above.
                ITR7.PartB_TI.TIAdditions.TotalAdditions = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalAddition.Text)));
                ITR7.PartB_TI.IncChargeableUs11_4 = Convert.ToInt64(Math.Round(Conversion.Val(txtBusinessTrustIncome.Text)));
                // TotalTI is read from the box for item 7's total; no part of it is calculated in
                // this method.
                ITR7.PartB_TI.TotalTI = Convert.ToInt64(Math.Round(Conversion.Val(txt7Total.Text)));

                // From here on the PartB_TI branch fills in income under each head, such as house
                // property, business, capital gains and other sources, which comes from outside
                // parts 7 and 11.
                ITR7.PartB_TI.IncomeFromHP = Convert.ToInt64(Math.Round(Conversion.Val(txtHPIncome.Text)));

                // Only the non-speculative business profit member of ProfBusGain is set here.
                ITR7.PartB_TI.ProfBusGain = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.ProfBusGainJson();

                ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus = Convert.ToInt64(Math.Round(Conversion.Val(txtProfitGains.Text)));

                ITR7.PartB_TI.CapGain = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.CapGainJson();
                // The short-term and long-term gain objects are each created inside CapGain before
                // their rate-wise amounts are written.
                ITR7.PartB_TI.CapGain.ShortTerm = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.CapGainJson.ShortTermJson();

                ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm15Per = Convert.ToInt64(Math.Round(Conversion.Val(txtTISTCG15Per.Text)));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate = Convert.ToInt64(Math.Round(Conversion.Val(txtTISTCGApp.Text)));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per = Convert.ToInt64(Math.Round(Conversion.Val(txtTISTCG30Per.Text)));
                ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA = Convert.ToInt64(Math.Round(Conversion.Val(txtTISTCGDTAA.Text)));
                // The short-term total comes from txtShortTerm. It is not the sum of the four rate
                // buckets just written.
                ITR7.PartB_TI.CapGain.ShortTerm.TotalShortTerm = Convert.ToInt64(Math.Round(Conversion.Val(txtShortTerm.Text)));

                // The long-term block holds three rate buckets and a total, and it is filled in
                // the same way as the short-term block.
                ITR7.PartB_TI.CapGain.LongTerm = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.CapGainJson.LongTermJson();
                ITR7.PartB_TI.CapGain.LongTerm.LongTerm10Per = Convert.ToInt64(Math.Round(Conversion.Val(txtTILTCG10Per.Text)));
                ITR7.PartB_TI.CapGain.LongTerm.LongTerm20Per = Convert.ToInt64(Math.Round(Conversion.Val(txtTILTCG20Per.Text)));
                ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA = Convert.ToInt64(Math.Round(Conversion.Val(txtTILTCGDTAA.Text)));
                ITR7.PartB_TI.CapGain.LongTerm.TotalLongTerm = Convert.ToInt64(Math.Round(Conversion.Val(txtLongTerm.Text)));

                // The combined short-term plus long-term figure comes from txtTotalCapGain, which
                // is a box also read further down for the TotalCapGains member.
                ITR7.PartB_TI.CapGain.ShortTermLongTermTotal = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalCapGain.Text)));
                ITR7.PartB_TI.CapGain.CapGains30Per115BBH = Convert.ToInt64(Math.Round(Conversion.Val(txtpartB1CGd.Text)));
                ITR7.PartB_TI.CapGain.TotalCapGains = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB1CGe.Text)));

                ITR7.PartB_TI.CapGain.TotalCapGains = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalCapGain.Text)));

                // Income from other sources carries only its total in this schedule.
                ITR7.PartB_TI.IncFromOS = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TIJson.IncFromOSJson();

                ITR7.PartB_TI.IncFromOS.TotIncFromOS = Convert.ToInt64(Math.Round(Conversion.Val(txtIncomFromOtherSources.Text)));
                // TotIncNotPart7And11Abv, GrossIncome and TotalIncome each come from a different
                // box. The box names do not match the member names, for example GrossIncome is
                // read from txtIncChargbleTotal.
                ITR7.PartB_TI.TotIncNotPart7And11Abv = Convert.ToInt64(Math.Round(Conversion.Val(txtGrossIncome.Text)));
                ITR7.PartB_TI.GrossIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChargbleTotal.Text)));
                ITR7.PartB_TI.CurrentYearLoss = Convert.ToInt64(Math.Round(Conversion.Val(txtCurrentYearLoss.Text)));
                // The current-year loss is stored on the line above and this total income comes
                // from its own box; no subtraction is done in this method.
                ITR7.PartB_TI.TotalIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtGrossTotalIncome.Text)));
                ITR7.PartB_TI.IncChargeableTaxSplRates = Convert.ToInt64(Math.Round(Conversion.Val(txtSpecialRateIncome.Text)));
                ITR7.PartB_TI.DonationsUs115BBC = Convert.ToInt64(Math.Round(Conversion.Val(txtAnonymousDonations.Text)));
                ITR7.PartB_TI.IncChargUs115BBIIncld13 = Convert.ToInt64(Math.Round(Conversion.Val(txtIncCharge115BBI.Text)));
                // This is the last field of the PartB_TI branch. After it, control goes to the
                // PartB_TI3 check, and the TI2 block is skipped.
                ITR7.PartB_TI.AggIncothSpecInc115BBI = Convert.ToInt64(Math.Round(Conversion.Val(txtAggregateBTI17.Text)));
            }
            else
            {
                // This is the other layout, chosen when blnPartBTIB2 is true. It mixes totals from
                // text boxes with individual exemption amounts read row by row from two grids.
                ITR7.PartB_TI2 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI2Json();

                // The total under sections 10(21) to 10(29) comes from its text box and is not the
                // sum of the grid rows read below.
                ITR7.PartB_TI2.TotExemptionUs10_21to29 = Convert.ToInt64(Math.Round(Conversion.Val(txtExmpIncomeUS1021.Text)));
                // i is form-level state, so this reset only clears whatever an earlier loop left
                // behind. The for statement that follows sets it to 0 again anyway.
                i = 0;
                // If the grid has no non-empty rows the bound is -1 and the loop body never runs,
                // so none of the section 10 exemption members are set.
                int loopTo = sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1;

                // Each row is a key and value pair: column 0 names the JSON member and column 1
                // holds its amount.
                for (i = 0; i <= loopTo; i++)
                {
                    // The key cell is read once into a local so that each branch of the else-if
                    // chain compares the same value.
                    object exemptionKey = sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value;
                    // The keys are compared by ordinal string comparison, so they must match the
                    // member names exactly, including case and underscores. A row whose key
                    // matches none of the branches is skipped without notice.
                    if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs1021", false))
                    {
                        // The cell Value is an object, so GetObjectValue and Val turn it into a
                        // number. An empty cell gives 0. If two rows share a key, the later row's
                        // amount is the one kept.
                        ITR7.PartB_TI2.ExemptionUs1021 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23A", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23A = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23AAA", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23AAA = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23B", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23B = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23EC", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23EC = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23ED", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23ED = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23EE", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23EE = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_29A", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_29A = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value))));
                    }
                }

                // The second grid covers exemptions under section 10(23C) through 10(47). Its
                // total is again taken from a text box and not from the rows.
                ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47 = Convert.ToInt64(Math.Round(Conversion.Val(txtExmptIncomeUS1023C.Text)));
                i = 0;
                // This uses the same empty-grid rule as the first loop: no rows gives a bound of
                // -1 and nothing is assigned.
                int loopTo1 = sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1;

                for (i = 0; i <= loopTo1; i++)
                {
                    // Here too, column 0 holds the exact member name and column 1 holds the
                    // amount.
                    object exemptionKey = sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value;
                    // The compare rules are the same as in the first grid: keys are case-sensitive
                    // and exact, and a key that is not matched is ignored.
                    if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23Ciiiab", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiab = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23Ciiiac", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiac = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23Ciiiad", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiad = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23Ciiiae", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23Ciiiae = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23D", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23D = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23DA", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23DA = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_23FB", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_23FB = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_24", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_24 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_46", false))
                    {
                        ITR7.PartB_TI2.ExemptionUs10_46 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                    else if (Operators.ConditionalCompareObjectEqual(exemptionKey, "ExemptionUs10_47", false))
                    {
                        // The last branch handles section 10(47). No other keys from this grid are
                        // mapped.
                        ITR7.PartB_TI2.ExemptionUs10_47 = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value))));
                    }
                }

                // After the grids, this section reads the amounts chargeable under sections 11(3),
                // 13A and 13B from their text boxes.
                ITR7.PartB_TI2.IncomeChargeable11_3 = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChagbleUS113.Text)));
                ITR7.PartB_TI2.ExemptionUs13_A = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChrgbleUS13A.Text)));
                ITR7.PartB_TI2.ExemptionUs13_B = Convert.ToInt64(Math.Round(Conversion.Val(txtIncChrgbleUS13B.Text)));
                // In this schedule VoluntaryContributions is a single number, while in PartB_TI it
                // is a nested object. The two must not be confused when moving fields between the
                // branches.
                ITR7.PartB_TI2.VoluntaryContributions = Convert.ToInt64(Math.Round(Conversion.Val(txtt2VoluntaryContributions.Text)));
                ITR7.PartB_TI2.IncomeFromHP = Convert.ToInt64(Math.Round(Conversion.Val(txtBt2IncomeFromHP.Text)));
                // The PartB_TI2 nested types are separate classes from the PartB_TI ones, so each
                // is created with its own type name.
                ITR7.PartB_TI2.ProfBusGain = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI2Json.ProfBusGainJson();

                ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus = Convert.ToInt64(Math.Round(Conversion.Val(txtt2ProfBusGain.Text)));

                ITR7.PartB_TI2.CapGain = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI2Json.CapGainJson();
                // ShortTermJson and LongTermJson sit directly under PartB_TI2Json instead of under
                // CapGainJson, unlike in PartB_TI. Both are still created here and attached under
                // CapGain.
                ITR7.PartB_TI2.CapGain.ShortTerm = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI2Json.ShortTermJson();

                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm15Per = Convert.ToInt64(Math.Round(Conversion.Val(txtT2STCG15Per.Text)));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per = Convert.ToInt64(Math.Round(Conversion.Val(txtT2STCG30Per.Text)));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate = Convert.ToInt64(Math.Round(Conversion.Val(txtT2STCGApp.Text)));
                ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA = Convert.ToInt64(Math.Round(Conversion.Val(txtT2STCGDTAA.Text)));
                // This short-term total is read from txtT2STCG and is not summed from the rate
                // buckets.
                ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm = Convert.ToInt64(Math.Round(Conversion.Val(txtT2STCG.Text)));
                ITR7.PartB_TI2.CapGain.LongTerm = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI2Json.LongTermJson();

                ITR7.PartB_TI2.CapGain.LongTerm.LongTerm10Per = Convert.ToInt64(Math.Round(Conversion.Val(txtT2LTCG10Per.Text)));
                ITR7.PartB_TI2.CapGain.LongTerm.LongTerm20Per = Convert.ToInt64(Math.Round(Conversion.Val(txtT2LTCG20Per.Text)));
                ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA = Convert.ToInt64(Math.Round(Conversion.Val(txtT2LTCGDTAA.Text)));
                // This long-term total is read from txtT2LTCG and is not summed from the rate
                // buckets.
                ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm = Convert.ToInt64(Math.Round(Conversion.Val(txtT2LTCG.Text)));

                // TotalCapGains in this branch reads txtTotalCapGain, which is the same box that
                // the PartB_TI branch reads for its capital gain figures.
                ITR7.PartB_TI2.CapGain.TotalCapGains = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalCapGain.Text)));

                ITR7.PartB_TI2.IncFromOS = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI2Json.IncFromOSJson();

                ITR7.PartB_TI2.IncFromOS.TotIncFromOS = Convert.ToInt64(Math.Round(Conversion.Val(txtT2OS.Text)));

                // The closing totals of PartB_TI2 each come from their own txtt2 box and are
                // written without any cross-check between them.
                ITR7.PartB_TI2.TotIncNotPart7And11Abv = Convert.ToInt64(Math.Round(Conversion.Val(txtt2TotIncNotPart7And11Abv.Text)));
                ITR7.PartB_TI2.GrossIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtt2GrossIncome.Text)));
                ITR7.PartB_TI2.CurrentYearLoss = Convert.ToInt64(Math.Round(Conversion.Val(txtt2CurrentYearLoss.Text)));
                ITR7.PartB_TI2.GrossTotalIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtt2GrossTotalIncome.Text)));
                ITR7.PartB_TI2.IncChargeableTaxSplRates = Convert.ToInt64(Math.Round(Conversion.Val(txtt2IncChargeableTaxSplRates.Text)));
                // The net agricultural or other income used for rate purposes is taken from a box
                // that is shared by name with nothing else in this method.
                ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate = Convert.ToInt64(Math.Round(Conversion.Val(txtNetAgriculturalIncome.Text)));
                ITR7.PartB_TI2.AggregateIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtt2AggregateIncome.Text)));
                // This is the income chargeable at the maximum marginal rate, and it is the last
                // field of PartB_TI2.
                ITR7.PartB_TI2.IncChrgbleMaxMarginalRates = Convert.ToInt64(Math.Round(Conversion.Val(txtt2IncChrgbleMaxMarginalRates.Text)));
            }

            // PartB_TI3 does not depend on which branch ran above. It is built only when
            // cbo22provisionFlag reads exactly "Yes", case-sensitive, and otherwise it is not
            // assigned here.
            if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
            {

                // The schedule and its ComputationIncChargeable child are both created first,
                // because every field below hangs off the child.
                ITR7.PartB_TI3 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI3Json();
                ITR7.PartB_TI3.ComputationIncChargeable = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI3Json.ComputationIncChargeableJson();

                // The PartB3 boxes follow the numbering of the schedule's items, so txtPartB33i
                // through txtPartB33ix feed the disallowed-expense sub-items in order.
                ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB31.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB32.Text)));
                // The disallowed-expense object collects nine separate disallowances and their
                // total.
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI3Json.ExpDisallowedJson();

                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33ii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33iii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33v.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40 = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33vi.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33vii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33viii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB33ix.Text)));
                // The total disallowance is read from txttotalPartB33x and not summed from the
                // nine lines above.
                ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall = Convert.ToInt64(Math.Round(Conversion.Val(txttotalPartB33x.Text)));
                // The additions follow the same pattern: five numbered items, then "any other
                // income" from txtIncTaxAct, then a total from its own box.
                ITR7.PartB_TI3.ComputationIncChargeable.Additions = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI3Json.AdditionsJson();

                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB34i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB34ii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122 = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB34iii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB34iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB34v.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome = Convert.ToInt64(Math.Round(Conversion.Val(txtIncTaxAct.Text)));
                // The additions total is read from txttotalPartB34vi as entered.
                ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions = Convert.ToInt64(Math.Round(Conversion.Val(txttotalPartB34vi.Text)));
                // Income under section 11(4) and the sum total are stored directly on
                // ComputationIncChargeable and not inside a child object.
                ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114 = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB35.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.SumTotal = Convert.ToInt64(Math.Round(Conversion.Val(txtSumPartB36.Text)));
                // IncNotForming holds income from each head, with its own nested capital gain
                // breakdown created below.
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI3Json.IncNotFormingJson();

                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37i.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37ii.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI3Json.CapGainJson();

                // The short-term child must be attached to the capital gain object before its rate
                // buckets can be set. The long-term child on the line further down is handled the
                // same way.
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI3Json.ShortTermJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm15Per = Convert.ToInt64(Math.Round(Conversion.Val(txtT3STCG15Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per = Convert.ToInt64(Math.Round(Conversion.Val(txtT3STCG30Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate = Convert.ToInt64(Math.Round(Conversion.Val(txtT3STCGApp.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA = Convert.ToInt64(Math.Round(Conversion.Val(txtT3STCGDTAA.Text)));
                // The short-term total for this schedule comes from txtPartB37iiia, while the rate
                // buckets come from the txtT3 boxes.
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37iiia.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TI3Json.LongTermJson();
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm10Per = Convert.ToInt64(Math.Round(Conversion.Val(txtT3LTCG10Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm20Per = Convert.ToInt64(Math.Round(Conversion.Val(txtT3LTCG20Per.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA = Convert.ToInt64(Math.Round(Conversion.Val(txtT3LTCGDTAA.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37iiib.Text)));

                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37iiic.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37iiic.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37iiid.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37iiie.Text)));
                // Other-source income and the IncNotForming total are the last members of that
                // child object. The total is read from txtPartB37v.
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37iv.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB37v.Text)));

                // The items from the current-year loss down to income under section 13 are stored
                // at the ComputationIncChargeable level, each read from its numbered box.
                ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB38.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.TotalInc = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB39.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB310.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB311.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB312.Text)));
                ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13 = Convert.ToInt64(Math.Round(Conversion.Val(txtPartB313.Text)));
            }

            // PartB_TTI is rebuilt on every call whatever the flags say, so any earlier PartB_TTI
            // on the object is replaced.
            ITR7.PartB_TTI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson();
            ITR7.PartB_TTI.ComputationOfTaxLiability = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson();
            // TaxPayableOnTI is created inside ComputationOfTaxLiability, which is itself created
            // just above it.
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxPayableOnTIJson();

            // The tax fields take a different route from the income fields. Val's double is turned
            // into text and then into a long through the VB conversion, instead of going through
            // Math.Round and Convert.ToInt64. An empty box still gives 0.
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNormalRateTax.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSplRateTax.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxOnAnonymousDonations.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxIncChargUs115BBI.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxOnMaxMarginalRate.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRebate.Text)));
            // The tax payable on total income is copied from its box. The normal-rate,
            // special-rate and other parts above are not added up here.
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text)));
            // The 25 percent surcharge, the surcharge on tax payable and the total surcharge each
            // come from their own boxes.
            ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSurcharge25.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSurcharge.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotSurcharge.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtEduCess.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text)));
            // The relief object holds relief under sections 90 and 91 and their total, each read
            // as entered.
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxReliefJson();

            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRelief90.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91 = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRelief91.Text)));
            // Total relief comes from txtTotalRelief and is not computed from the two sections.
            ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalRelief.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text)));
            // The interest object groups interest under sections 234A, 234B and 234C with the
            // section 234F late fee and a total.
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.ComputationOfTaxLiabilityJson.IntrstPayJson();

            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234A.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234B.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234C.Text)));
            // The late filing fee under section 234F is stored inside IntrstPay, next to the
            // interest amounts.
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtInt234F.Text)));
            ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalInterest.Text)));
            // The aggregate tax and interest liability is read from txtAggregateLiability as its
            // own figure.
            ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtAggregateLiability.Text)));
            ITR7.PartB_TTI.TaxPaid = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.TaxPaidJson();

            // Advance tax, TDS, TCS and self-assessment tax are set on TaxesPaid, which is nested
            // inside TaxPaid.
            ITR7.PartB_TTI.TaxPaid.TaxesPaid = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.TaxPaidJson.TaxesPaidJson();
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTDSPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTCSPaid.Text)));
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSATaxPaid.Text)));
            // The total taxes paid come from txtTotalTaxesPaid, not from the four lines above it.
            ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text)));
            // The balance payable sits on TaxPaid itself, outside the TaxesPaid child.
            ITR7.PartB_TTI.TaxPaid.BalTaxPayable = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTaxPayable.Text)));
            // The refund object is created every time, even when the refund box is empty and its
            // value becomes 0.
            ITR7.PartB_TTI.Refund = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.RefundJson();
            ITR7.PartB_TTI.Refund.RefundDue = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtRefund.Text)));
            ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtNetTaxPyblOn115TDInc.Text)));
            // The bank account details object is created before the flag and the account lists are
            // set on it.
            ITR7.PartB_TTI.Refund.BankAccountDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson();

            // IIf works on both of its branches, but since both are constant strings this behaves
            // like the ternary tests above: only the exact text "Yes" gives "Y".
            ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboBankFlag.Text, "Yes", false) == 0, "Y", "N"));
            // The domestic account list is always created, so an empty grid gives an empty list
            // and not a missing one.
            ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson>();

            {
                // Each non-empty row of the bank grid becomes one entry, in grid order. No rows
                // gives a bound of -1 and an empty list.
                int loopTo2 = sprSchBA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    // A new object is made for each row, so each list entry is separate and later
                    // rows do not change earlier ones.
                    var BT = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.BankDetailTypeJson();
                    // The IFSC code, bank name and account number are taken from the cells'
                    // display Text with the spaces at both ends trimmed.
                    BT.IFSCCode = Strings.Trim(sprSchBA_Sheet1.Cells[i, 0].Text);
                    BT.BankName = Strings.Trim(sprSchBA_Sheet1.Cells[i, 1].Text);
                    BT.BankAccountNo = Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text);
                    // The account type comes from the cell's Value and not its Text. It is
                    // converted to a string before trimming.
                    BT.AccountType = Strings.Trim(Conversions.ToString(sprSchBA_Sheet1.Cells[i, 3].Value));
                    // Entries are appended in row order, so the first grid row becomes the first
                    // entry in AddtnlBankDetails.
                    ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails.Add(BT);
                }

                // Unlike the domestic list, ForeignBankDetails is created only when the foreign
                // grid has rows. If it has none, it is left unassigned by this method.
                if (sprBankForeign_Sheet1.NonEmptyRowCount > 0)
                {
                    // The list is created here, inside the row check, so it exists only when at
                    // least one foreign row will be added to it.
                    ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson>();
                    i = 0;
                    // The bound is the row count minus one, so each row from 0 up to the last
                    // non-empty row is read.
                    int loopTo3 = sprBankForeign_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo3; i++)
                    {
                        var BT = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PartB_TTIJson.RefundJson.BankAccountDtlsJson.ForeignBankDetailsJson();
                        // The foreign fields are copied from the cell Text without trimming,
                        // unlike the domestic bank fields above.
                        BT.SWIFTCode = sprBankForeign_Sheet1.Cells[i, 0].Text;
                        BT.BankName = sprBankForeign_Sheet1.Cells[i, 1].Text;
                        // The country cell is split only when it contains a hyphen. Without one,
                        // CountryCode is not assigned for that row.
                        if (sprBankForeign_Sheet1.Cells[i, 2].Text.Contains("-"))
                        {
                            // Element [1] is the part between the first and second hyphens, so
                            // "A-B" gives "B" and "A-B-C" also gives "B". A cell such as "A-"
                            // gives an empty string.
                            BT.CountryCode = Strings.Split(sprBankForeign_Sheet1.Cells[i, 2].Text, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1];
                        }
                        // The IBAN comes from column 3 and is copied exactly as it is shown in the
                        // cell.
                        BT.IBAN = sprBankForeign_Sheet1.Cells[i, 3].Text;
                        // Each foreign row is added in grid order once its fields have been set.
                        ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails.Add(BT);
                    }
                }
            }

            // This uses the same case-sensitive "Yes" test as the other combo boxes, but this flag
            // is written as a whole word and not as a single letter.
            if (Operators.CompareString(cboYNOutsideIndia.Text, "Yes", false) == 0)
            {
                // This member takes "YES" or "NO", while the other flags in this method take "Y"
                // or "N". Any change to one of them should keep that difference.
                ITR7.PartB_TTI.AssetOutsideIndiaFlg = "YES";
            }
            else
            {
                ITR7.PartB_TTI.AssetOutsideIndiaFlg = "NO";
            }
        }
    }
}
