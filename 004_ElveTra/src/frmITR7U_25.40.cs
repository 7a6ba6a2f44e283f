/*
 * Builds the SchedulePTI section of an ITR7 return from the rows of the sprPTI_Sheet1 grid,
 * turning groups of rows into one detail record per group. Rows belong to the same group when
 * their columns 0, 1 and 2 hold the same values, and column 3 names the income category each row
 * feeds. Column 9 is used as a scratch "consumed" marker: category scans write "a" into each row
 * they take, the outer loop starts new records only at rows still blank there, and a final pass
 * clears the column for every row. The form fields i and j serve as the loop counters, so their
 * values change when this runs.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR7U_25MainJson;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Fills ITR7.SchedulePTI, replacing any earlier value only when the grid has at least one
        /// non-empty row; with zero rows the section is left untouched and only the column 9
        /// cleanup runs, which then does no iterations. Grid column layout used here: 0
        /// investment-covered value, 1 business name (must convert to a long), 2 PAN, 3 category
        /// label, 4 section code, 5 amount, 6 current-year loss share, 7 net income or loss, 8 TDS,
        /// 9 scratch marker.
        /// </summary>
        private void GenerateSchedulePTI(ref ITR7Json ITR7)
        {
            // Per-category flag: 0 until a row for the current category is taken, then 1. It is
            // also part of each match test, so a category takes at most one row per record.
            short found = 0;
            int lastRow;
            int innerLast;
            if (this.sprPTI_Sheet1.NonEmptyRowCount > 0) {
                ITR7.SchedulePTI = new ITR7Json.SchedulePTIJson();
                ITR7.SchedulePTI.SchedulePTIDtls = new List<ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson>();
                // NonEmptyRowCount is a count, so the last usable zero-based index is one less;
                // for 4 filled rows the loop runs i = 0 to 3.
                lastRow = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                this.i = 0;
                while (i <= lastRow) {
                    // These three values form the grouping key that every inner scan compares
                    // against. businessPan is trimmed, while the scans compare it with the
                    // untrimmed text of column 2.
                    string businessPan = Strings.Trim(this.sprPTI_Sheet1.Cells[i, 2].Text);
                    // The key value of column 0 is kept as a string and later compared to each
                    // row's raw column 0 value with CompareObjectEqual, which applies VB's loose
                    // object equality.
                    string investmentCovered = Conversions.ToString(this.sprPTI_Sheet1.Cells[i, 0].Value);
                    string text = this.sprPTI_Sheet1.Cells[i, 1].Text;
                    // A row already marked "a" by an earlier record's scan is skipped, so each
                    // group produces one record, started at its first unconsumed row.
                    if (Operators.CompareString(this.sprPTI_Sheet1.Cells[i, 9].Text, "", false) == 0) {
                        // The record is created before any category is matched, so a starting row
                        // whose column 3 label matches none of the categories still yields a
                        // record whose sections are all zero.
                        ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson schedulePTIDtlsJson = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson();
                        schedulePTIDtlsJson.InvstmntCvrdUs115UA115UB = Conversions.ToString(this.sprPTI_Sheet1.Cells[i, 0].Value);
                        // Column 1 must hold text that converts to a long; anything non-numeric
                        // makes Conversions.ToLong throw and stops the whole build.
                        schedulePTIDtlsJson.BusinessName = Conversions.ToLong(this.sprPTI_Sheet1.Cells[i, 1].Text.Trim());
                        schedulePTIDtlsJson.BusinessPAN = this.sprPTI_Sheet1.Cells[i, 2].Text;
                        found = 0;
                        schedulePTIDtlsJson.IncFromHP = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        innerLast = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        // Scans start at the current row rather than row 0: an earlier unconsumed
                        // row with the same key would already have started its own record and
                        // scanned down past this one.
                        this.j = i;
                        while (j <= innerLast) {
                            // All five conditions are combined with AndObject, which evaluates
                            // every operand; the found == 0 term makes only the first matching
                            // House Property row count. Later rows with the same key and label
                            // stay unmarked and therefore start records of their own. String
                            // comparisons use binary mode, so case and spacing must match exactly.
                            bool isMatch = Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(found == 0, Operators.CompareObjectEqual(investmentCovered, this.sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(text, this.sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(businessPan, this.sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[j, 3].Text, "House Property", false) == 0));
                            if (isMatch) {
                                // Marking the row here is what stops the outer loop from starting
                                // a second record at it.
                                this.sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                found = 1;
                                // Conversion.Val reads the leading number of the cell text, so
                                // "1500abc" gives 1500 and non-numeric text gives 0. Math.Round
                                // uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4
                                // before the cast to long.
                                schedulePTIDtlsJson.IncFromHP.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value)));
                                schedulePTIDtlsJson.IncFromHP.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value)));
                                schedulePTIDtlsJson.IncFromHP.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value)));
                                schedulePTIDtlsJson.IncFromHP.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value)));
                            }
                            j++;
                        }
                        // Without a match every field is set to 0 explicitly, so the serialized
                        // section always carries four numeric values.
                        if (found == 0) {
                            schedulePTIDtlsJson.IncFromHP.AmountOfInc = 0L;
                            schedulePTIDtlsJson.IncFromHP.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtlsJson.IncFromHP.NetIncomeLoss = 0L;
                            schedulePTIDtlsJson.IncFromHP.TDSAmount = 0L;
                        }
                        schedulePTIDtlsJson.CapitalGainsPTI = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.CapitalGainsPTIJson();
                        // Running sums for the current subtotal. They keep the unrounded cell
                        // values so the subtotal is rounded once rather than summing
                        // already-rounded parts.
                        double amountTotal = 0.0;
                        double lossShareTotal = 0.0;
                        double netTotal = 0.0;
                        double tdsTotal = 0.0;
                        found = 0;
                        // Same single-row match as the House Property scan, but for the
                        // "STCG_Sec111A" label; the taken row also feeds the short-term running
                        // sums.
                        schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        innerLast = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = i;
                        while (j <= innerLast) {
                            bool isMatch = Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(found == 0, Operators.CompareObjectEqual(investmentCovered, this.sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(text, this.sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(businessPan, this.sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[j, 3].Text, "STCG_Sec111A", false) == 0));
                            if (isMatch) {
                                this.sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                found = 1;
                                schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value)));
                                // Accumulates raw doubles. For example, 100.4 here and 200.4 under
                                // STCG_Others give rounded parts 100 and 200 but a ShortTermCG
                                // amount of Math.Round(300.8) = 301.
                                amountTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value));
                                lossShareTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value));
                                netTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value));
                                tdsTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value));
                            }
                            j++;
                        }
                        if (found == 0) {
                            schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.STCG_Sec111A.TDSAmount = 0L;
                        }
                        found = 0;
                        schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        innerLast = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = i;
                        while (j <= innerLast) {
                            bool isMatch = Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(found == 0, Operators.CompareObjectEqual(investmentCovered, this.sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(text, this.sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(businessPan, this.sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[j, 3].Text, "STCG_Others", false) == 0));
                            if (isMatch) {
                                this.sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                found = 1;
                                schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value)));
                                amountTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value));
                                lossShareTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value));
                                netTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value));
                                tdsTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value));
                            }
                            j++;
                        }
                        if (found == 0) {
                            schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.AmountOfInc = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.NetIncomeLoss = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.STCG_Others.TDSAmount = 0L;
                        }
                        // ShortTermCG is the sum of the two short-term categories above (Sec111A
                        // and Others); a category with no matching row contributes nothing.
                        schedulePTIDtlsJson.CapitalGainsPTI.ShortTermCG = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        schedulePTIDtlsJson.CapitalGainsPTI.ShortTermCG.AmountOfInc = (long)Math.Round(amountTotal);
                        schedulePTIDtlsJson.CapitalGainsPTI.ShortTermCG.CurrYrLossShareByInvstFund = (long)Math.Round(lossShareTotal);
                        schedulePTIDtlsJson.CapitalGainsPTI.ShortTermCG.NetIncomeLoss = (long)Math.Round(netTotal);
                        schedulePTIDtlsJson.CapitalGainsPTI.ShortTermCG.TDSAmount = (long)Math.Round(tdsTotal);
                        // The sums must be reset here, or the long-term total would also include
                        // the short-term amounts.
                        amountTotal = 0.0;
                        lossShareTotal = 0.0;
                        netTotal = 0.0;
                        tdsTotal = 0.0;
                        found = 0;
                        // Long-term categories repeat the short-term pattern: one row each for
                        // "LTCG_Sec112A" and "LTCG_Others", summed into LongTermCG.
                        schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        innerLast = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = i;
                        while (j <= innerLast) {
                            bool isMatch = Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(found == 0, Operators.CompareObjectEqual(investmentCovered, this.sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(text, this.sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(businessPan, this.sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[j, 3].Text, "LTCG_Sec112A", false) == 0));
                            if (isMatch) {
                                this.sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                found = 1;
                                schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value)));
                                amountTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value));
                                lossShareTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value));
                                netTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value));
                                tdsTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value));
                            }
                            j++;
                        }
                        if (found == 0) {
                            schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = 0L;
                        }
                        found = 0;
                        schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        innerLast = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = i;
                        while (j <= innerLast) {
                            bool isMatch = Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(found == 0, Operators.CompareObjectEqual(investmentCovered, this.sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(text, this.sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(businessPan, this.sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[j, 3].Text, "LTCG_Others", false) == 0));
                            if (isMatch) {
                                this.sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                found = 1;
                                schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value)));
                                schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value)));
                                amountTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value));
                                lossShareTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value));
                                netTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value));
                                tdsTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value));
                            }
                            j++;
                        }
                        if (found == 0) {
                            schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.AmountOfInc = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = 0L;
                            schedulePTIDtlsJson.CapitalGainsPTI.LTCG_Others.TDSAmount = 0L;
                        }
                        // LongTermCG holds only the two long-term rows, because the running sums
                        // were cleared after ShortTermCG was written.
                        schedulePTIDtlsJson.CapitalGainsPTI.LongTermCG = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        schedulePTIDtlsJson.CapitalGainsPTI.LongTermCG.AmountOfInc = (long)Math.Round(amountTotal);
                        schedulePTIDtlsJson.CapitalGainsPTI.LongTermCG.CurrYrLossShareByInvstFund = (long)Math.Round(lossShareTotal);
                        schedulePTIDtlsJson.CapitalGainsPTI.LongTermCG.NetIncomeLoss = (long)Math.Round(netTotal);
                        schedulePTIDtlsJson.CapitalGainsPTI.LongTermCG.TDSAmount = (long)Math.Round(tdsTotal);
                        // Exemption details are a list, so the scan below takes every matching
                        // row, not just the first.
                        schedulePTIDtlsJson.IncClmdPTI = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson();
                        schedulePTIDtlsJson.IncClmdPTI.IncClmdExmptDtls = new List<ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson>();
                        amountTotal = 0.0;
                        lossShareTotal = 0.0;
                        netTotal = 0.0;
                        tdsTotal = 0.0;
                        found = 0;
                        innerLast = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = i;
                        while (j <= innerLast) {
                            // Here found is never set to 1, so the found == 0 term stays true and
                            // every "SectionBIncomeExmptDetails" row with this key is taken and
                            // marked; three such rows give three list entries.
                            bool isMatch = Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(found == 0, Operators.CompareObjectEqual(investmentCovered, this.sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(text, this.sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(businessPan, this.sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[j, 3].Text, "SectionBIncomeExmptDetails", false) == 0));
                            if (isMatch) {
                                this.sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                // Each entry carries its own section code from column 4 and the
                                // amount, net and TDS from columns 5, 7 and 8.
                                ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson incClmdExmptDtlsJson = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson();
                                incClmdExmptDtlsJson.SectionCode = this.sprPTI_Sheet1.Cells[j, 4].Text;
                                incClmdExmptDtlsJson.SecBCIncExmptDtl = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson.SecBCIncExmptDtlJson();
                                incClmdExmptDtlsJson.SecBCIncExmptDtl.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value)));
                                incClmdExmptDtlsJson.SecBCIncExmptDtl.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value)));
                                incClmdExmptDtlsJson.SecBCIncExmptDtl.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value)));
                                amountTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value));
                                lossShareTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value));
                                netTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value));
                                tdsTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value));
                                // Entries are appended in grid order from the current row
                                // downward.
                                schedulePTIDtlsJson.IncClmdPTI.IncClmdExmptDtls.Add(incClmdExmptDtlsJson);
                            }
                            j++;
                        }
                        // TotalSec23FBB holds the sums of all exemption rows added above; with
                        // none it gets 0 in each field because the sums were reset beforehand.
                        schedulePTIDtlsJson.IncClmdPTI.TotalSec23FBB = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.TotalSec23FBBJson();
                        schedulePTIDtlsJson.IncClmdPTI.TotalSec23FBB.AmountOfInc = (long)Math.Round(amountTotal);
                        schedulePTIDtlsJson.IncClmdPTI.TotalSec23FBB.NetIncomeLoss = (long)Math.Round(netTotal);
                        schedulePTIDtlsJson.IncClmdPTI.TotalSec23FBB.TDSAmount = (long)Math.Round(tdsTotal);
                        // Cleared again so the other-sources total below covers only the Dividend
                        // and Others rows.
                        amountTotal = 0.0;
                        lossShareTotal = 0.0;
                        netTotal = 0.0;
                        tdsTotal = 0.0;
                        found = 0;
                        // Other-sources categories use a type with amount, net and TDS only; the
                        // "Dividend" scan takes one row and feeds the running sums.
                        schedulePTIDtlsJson.OS_Dividend = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        innerLast = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = i;
                        while (j <= innerLast) {
                            bool isMatch = Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(found == 0, Operators.CompareObjectEqual(investmentCovered, this.sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(text, this.sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(businessPan, this.sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[j, 3].Text, "Dividend", false) == 0));
                            if (isMatch) {
                                this.sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                found = 1;
                                // Column 6 is not written for this category, although its value is
                                // still added to lossShareTotal below.
                                schedulePTIDtlsJson.OS_Dividend.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value)));
                                schedulePTIDtlsJson.OS_Dividend.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value)));
                                schedulePTIDtlsJson.OS_Dividend.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value)));
                                amountTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value));
                                lossShareTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value));
                                netTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value));
                                tdsTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value));
                            }
                            j++;
                        }
                        if (found == 0) {
                            schedulePTIDtlsJson.OS_Dividend.AmountOfInc = 0L;
                            schedulePTIDtlsJson.OS_Dividend.NetIncomeLoss = 0L;
                            schedulePTIDtlsJson.OS_Dividend.TDSAmount = 0L;
                        }
                        found = 0;
                        schedulePTIDtlsJson.OS_Others = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        innerLast = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = i;
                        while (j <= innerLast) {
                            // Matches the literal label "Others", distinct from the "STCG_Others"
                            // and "LTCG_Others" labels used by the capital gains scans.
                            bool isMatch = Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(found == 0, Operators.CompareObjectEqual(investmentCovered, this.sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(text, this.sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(businessPan, this.sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[j, 3].Text, "Others", false) == 0));
                            if (isMatch) {
                                this.sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                found = 1;
                                schedulePTIDtlsJson.OS_Others.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value)));
                                schedulePTIDtlsJson.OS_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value)));
                                schedulePTIDtlsJson.OS_Others.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value)));
                                amountTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 5].Value));
                                lossShareTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 6].Value));
                                netTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 7].Value));
                                tdsTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[j, 8].Value));
                            }
                            j++;
                        }
                        if (found == 0) {
                            schedulePTIDtlsJson.OS_Others.AmountOfInc = 0L;
                            schedulePTIDtlsJson.OS_Others.NetIncomeLoss = 0L;
                            schedulePTIDtlsJson.OS_Others.TDSAmount = 0L;
                        }
                        // IncOthSrc totals the Dividend and Others rows. For example, 5000.6 and
                        // 1200.6 give rounded parts 5001 and 1201 but a total of
                        // Math.Round(6201.2) = 6201.
                        schedulePTIDtlsJson.IncOthSrc = new ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        schedulePTIDtlsJson.IncOthSrc.AmountOfInc = (long)Math.Round(amountTotal);
                        schedulePTIDtlsJson.IncOthSrc.NetIncomeLoss = (long)Math.Round(netTotal);
                        schedulePTIDtlsJson.IncOthSrc.TDSAmount = (long)Math.Round(tdsTotal);
                        // The record is added only once every section has been built; records
                        // appear in the order their starting rows occur in the grid.
                        ITR7.SchedulePTI.SchedulePTIDtls.Add(schedulePTIDtlsJson);
                    }
                    i++;
                }
            }
            // Cleanup runs whether or not any records were built, so column 9 holds no leftover
            // "a" marks for the next call to see. It reuses the shared field i as its counter.
            lastRow = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
            this.i = 0;
            while (i <= lastRow) {
                // Blanking the marker for rows 0 to NonEmptyRowCount - 1 returns the scratch
                // column to the state the outer loop's blank test expects.
                this.sprPTI_Sheet1.Cells[i, 9].Text = "";
                i++;
            }
        }
    }
}
