/*
 * Turns the rows of the sprPTI_Sheet1 grid into the SchedulePTI part of an ITR7Json object, with
 * one SchedulePTIDtls entry for each group of rows that share the values in columns 0, 1 and 2.
 * For each unmarked row, the method scans that row and every row below it once for each income
 * label in column 3. Each scan copies columns 5 to 8 into the matching JSON slot and writes "a"
 * into column 9 of each row it takes, so the outer loop skips those rows later. Short-term,
 * long-term, exempt-income and other-source totals are summed from the raw cell values and rounded
 * only at the end. The form fields i and j serve as loop counters, and column 9 is emptied again
 * before the method returns.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using ITR7Json = BriteRex.API21.ITR7_24MainJson.ITR7Json;
using SchedulePTIJson = BriteRex.API21.ITR7_24MainJson.ITR7Json.SchedulePTIJson;
using SchedulePTIDtlsJson = BriteRex.API21.ITR7_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        /// <summary>
        /// Fills ITR7.SchedulePTI from the grid. When the grid has no non-empty rows, SchedulePTI
        /// keeps whatever it held before, and the column 9 clean-up at the end runs zero times
        /// because its bound is -1.
        /// </summary>
        private void GenerateSchedulePTI(ref ITR7Json ITR7)
        {
            if (this.sprPTI_Sheet1.NonEmptyRowCount > 0)
            {
                // A new SchedulePTI and a new detail list replace any earlier ones, so each call
                // rebuilds the schedule from the current grid contents rather than appending to a
                // previous result.
                ITR7.SchedulePTI = new SchedulePTIJson();
                ITR7.SchedulePTI.SchedulePTIDtls = new List<SchedulePTIDtlsJson>();
                // The bound is inclusive. With 3 non-empty rows, num1 is 2 and i takes the values
                // 0, 1 and 2.
                int num1 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                // i and j are fields of the form, not locals, so this method overwrites whatever
                // values other code left in them, and any code that depends on them after this
                // call sees the final loop positions.
                this.i = 0;
                while (this.i <= num1)
                {
                    // These are the three group keys of row i. str is trimmed, and each scan
                    // compares it with the untrimmed column 2 text of the scanned row.
                    string str = Strings.Trim(this.sprPTI_Sheet1.Cells[this.i, 2].Text);
                    // str1 is the column 0 value turned into a string. Each scan compares it with
                    // the raw cell value of the scanned row through CompareObjectEqual, using a
                    // binary (case-sensitive) comparison.
                    string str1 = Conversions.ToString(this.sprPTI_Sheet1.Cells[this.i, 0].Value);
                    string str2 = this.sprPTI_Sheet1.Cells[this.i, 1].Text;
                    // An empty column 9 means no earlier group has taken this row. Rows already
                    // marked "a" are skipped, so a group's entry is built from its topmost
                    // unmarked row.
                    if (Operators.CompareString(this.sprPTI_Sheet1.Cells[this.i, 9].Text, "", false) == 0)
                    {
                        // The entry's identity fields come from row i: column 0 as a string, and
                        // column 1 converted to a long, which throws if the text cannot be read as
                        // a number.
                        SchedulePTIDtlsJson schedulePTIDtlsJson1 = new SchedulePTIDtlsJson()
                        {
                            InvstmntCvrdUs115UA115UB = Conversions.ToString(this.sprPTI_Sheet1.Cells[this.i, 0].Value),
                            BusinessName = Conversions.ToLong(this.sprPTI_Sheet1.Cells[this.i, 1].Text.Trim())
                        };
                        schedulePTIDtlsJson1.BusinessPAN = this.sprPTI_Sheet1.Cells[this.i, 2].Text;
                        // num3 records whether a House Property row has been taken. Once it is 1,
                        // the scan condition fails for every later row, so only the first match
                        // fills IncFromHP.
                        byte num3 = 0;
                        // IncFromHP is created before the scan, so both the matching branch and
                        // the zero branch below write into the same object.
                        schedulePTIDtlsJson1.IncFromHP = new SchedulePTIDtlsJson.SchedulePTITypeJson();
                        // The bound is recomputed from NonEmptyRowCount before each scan. Every
                        // scan starts at row i, so rows above i are never searched for this group.
                        int num4 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = this.i;
                        while (this.j <= num4)
                        {
                            // All five tests must hold: the flag is still 0, columns 0, 1 and 2
                            // equal the group keys under a case-sensitive binary comparison, and
                            // column 3 is exactly "House Property". AndObject is an ordinary call,
                            // so every cell is read even after the flag is set.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(num3 == 0, Operators.CompareObjectEqual((object)str1, (object)this.sprPTI_Sheet1.Cells[this.j, 0].Value, false)), Operators.CompareString(str2, this.sprPTI_Sheet1.Cells[this.j, 1].Text, false) == 0), Operators.CompareString(str, this.sprPTI_Sheet1.Cells[this.j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[this.j, 3].Text, "House Property", false) == 0)))
                            {
                                // Marking the row keeps the outer loop from starting a new entry
                                // at it. A second House Property row with the same keys is not
                                // marked, because the flag blocks it, so the outer loop later
                                // reaches that row and builds another entry from it.
                                this.sprPTI_Sheet1.Cells[this.j, 9].Text = "a";
                                num3 = 1;
                                // Columns 5 to 8 feed the four amounts. Conversion.Val reads the
                                // leading number in the cell, so text without one gives 0.
                                // Math.Round uses banker's rounding before the cast to long: 12.5
                                // becomes 12 and 13.5 becomes 14.
                                schedulePTIDtlsJson1.IncFromHP.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value)));
                                schedulePTIDtlsJson1.IncFromHP.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value)));
                                schedulePTIDtlsJson1.IncFromHP.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value)));
                                schedulePTIDtlsJson1.IncFromHP.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value)));
                            }
                            this.j++;
                        }
                        // When no row matched, the slot is still emitted, with all four amounts
                        // set to zero.
                        if (num3 == 0)
                        {
                            schedulePTIDtlsJson1.IncFromHP.AmountOfInc = (long)0;
                            schedulePTIDtlsJson1.IncFromHP.CurrYrLossShareByInvstFund = (long)0;
                            schedulePTIDtlsJson1.IncFromHP.NetIncomeLoss = (long)0;
                            schedulePTIDtlsJson1.IncFromHP.TDSAmount = (long)0;
                        }
                        schedulePTIDtlsJson1.CapitalGainsPTI = new SchedulePTIDtlsJson.CapitalGainsPTIJson();
                        // num7 to num10 accumulate the raw values of columns 5 to 8 for a
                        // subtotal, here ShortTermCG over STCG_Sec111A and STCG_Others.
                        double num7 = 0;
                        double num8 = 0;
                        double num9 = 0;
                        double num10 = 0;
                        // num11 is the found-flag shared by all the later single-slot scans. It is
                        // reset to 0 before each category scan.
                        byte num11 = 0;
                        schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A = new SchedulePTIDtlsJson.SchedulePTITypeJson();
                        int num12 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = this.i;
                        while (this.j <= num12)
                        {
                            // This is the same match test as the House Property scan, for the
                            // label "STCG_Sec111A".
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(num11 == 0, Operators.CompareObjectEqual((object)str1, (object)this.sprPTI_Sheet1.Cells[this.j, 0].Value, false)), Operators.CompareString(str2, this.sprPTI_Sheet1.Cells[this.j, 1].Text, false) == 0), Operators.CompareString(str, this.sprPTI_Sheet1.Cells[this.j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[this.j, 3].Text, "STCG_Sec111A", false) == 0)))
                            {
                                this.sprPTI_Sheet1.Cells[this.j, 9].Text = "a";
                                num11 = 1;
                                schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value)));
                                // The running totals add the unrounded Val results, so each
                                // subtotal is rounded once at the end instead of being summed from
                                // the rounded slot amounts.
                                num7 = num7 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value));
                                num8 = num8 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value));
                                num9 = num9 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value));
                                num10 = num10 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value));
                            }
                            this.j++;
                        }
                        // No STCG_Sec111A row for this group, so the slot is written with zeros.
                        if (num11 == 0)
                        {
                            schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Sec111A.TDSAmount = (long)0;
                        }
                        // Only the flag is reset here. num7 to num10 keep the STCG_Sec111A values,
                        // so STCG_Others adds onto them.
                        num11 = 0;
                        schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others = new SchedulePTIDtlsJson.SchedulePTITypeJson();
                        int num15 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = this.i;
                        while (this.j <= num15)
                        {
                            // This is the same match test, for the label "STCG_Others". Its values
                            // also flow into the short-term running totals.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(num11 == 0, Operators.CompareObjectEqual((object)str1, (object)this.sprPTI_Sheet1.Cells[this.j, 0].Value, false)), Operators.CompareString(str2, this.sprPTI_Sheet1.Cells[this.j, 1].Text, false) == 0), Operators.CompareString(str, this.sprPTI_Sheet1.Cells[this.j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[this.j, 3].Text, "STCG_Others", false) == 0)))
                            {
                                this.sprPTI_Sheet1.Cells[this.j, 9].Text = "a";
                                num11 = 1;
                                schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value)));
                                num7 = num7 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value));
                                num8 = num8 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value));
                                num9 = num9 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value));
                                num10 = num10 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value));
                            }
                            this.j++;
                        }
                        // No STCG_Others row for this group, so the slot is written with zeros.
                        // The running totals are unaffected.
                        if (num11 == 0)
                        {
                            schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others.AmountOfInc = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others.NetIncomeLoss = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.STCG_Others.TDSAmount = (long)0;
                        }
                        schedulePTIDtlsJson1.CapitalGainsPTI.ShortTermCG = new SchedulePTIDtlsJson.SchedulePTITypeJson();
                        // ShortTermCG rounds the combined raw sums. For example, STCG_Sec111A
                        // 100.4 and STCG_Others 200.4 give 300.8, stored as 301, while the two
                        // slots themselves hold 100 and 200.
                        schedulePTIDtlsJson1.CapitalGainsPTI.ShortTermCG.AmountOfInc = (long)Math.Round(num7);
                        schedulePTIDtlsJson1.CapitalGainsPTI.ShortTermCG.CurrYrLossShareByInvstFund = (long)Math.Round(num8);
                        schedulePTIDtlsJson1.CapitalGainsPTI.ShortTermCG.NetIncomeLoss = (long)Math.Round(num9);
                        schedulePTIDtlsJson1.CapitalGainsPTI.ShortTermCG.TDSAmount = (long)Math.Round(num10);
                        // The totals and the flag are cleared so the long-term subtotal starts
                        // from zero and the short-term values do not leak into it.
                        num7 = 0;
                        num8 = 0;
                        num9 = 0;
                        num10 = 0;
                        num11 = 0;
                        schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A = new SchedulePTIDtlsJson.SchedulePTITypeJson();
                        int num18 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = this.i;
                        while (this.j <= num18)
                        {
                            // This is the same match test, for the label "LTCG_Sec112A". It starts
                            // the long-term running totals.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(num11 == 0, Operators.CompareObjectEqual((object)str1, (object)this.sprPTI_Sheet1.Cells[this.j, 0].Value, false)), Operators.CompareString(str2, this.sprPTI_Sheet1.Cells[this.j, 1].Text, false) == 0), Operators.CompareString(str, this.sprPTI_Sheet1.Cells[this.j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[this.j, 3].Text, "LTCG_Sec112A", false) == 0)))
                            {
                                this.sprPTI_Sheet1.Cells[this.j, 9].Text = "a";
                                num11 = 1;
                                schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value)));
                                num7 = num7 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value));
                                num8 = num8 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value));
                                num9 = num9 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value));
                                num10 = num10 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value));
                            }
                            this.j++;
                        }
                        if (num11 == 0)
                        {
                            schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = (long)0;
                        }
                        // As with the short-term pair, only the flag is reset, so LTCG_Others adds
                        // onto the LTCG_Sec112A sums.
                        num11 = 0;
                        schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others = new SchedulePTIDtlsJson.SchedulePTITypeJson();
                        int num21 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = this.i;
                        while (this.j <= num21)
                        {
                            // This is the same match test, for the label "LTCG_Others".
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(num11 == 0, Operators.CompareObjectEqual((object)str1, (object)this.sprPTI_Sheet1.Cells[this.j, 0].Value, false)), Operators.CompareString(str2, this.sprPTI_Sheet1.Cells[this.j, 1].Text, false) == 0), Operators.CompareString(str, this.sprPTI_Sheet1.Cells[this.j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[this.j, 3].Text, "LTCG_Others", false) == 0)))
                            {
                                this.sprPTI_Sheet1.Cells[this.j, 9].Text = "a";
                                num11 = 1;
                                schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value)));
                                schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value)));
                                num7 = num7 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value));
                                num8 = num8 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value));
                                num9 = num9 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value));
                                num10 = num10 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value));
                            }
                            this.j++;
                        }
                        if (num11 == 0)
                        {
                            schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others.AmountOfInc = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = (long)0;
                            schedulePTIDtlsJson1.CapitalGainsPTI.LTCG_Others.TDSAmount = (long)0;
                        }
                        schedulePTIDtlsJson1.CapitalGainsPTI.LongTermCG = new SchedulePTIDtlsJson.SchedulePTITypeJson();
                        // LongTermCG is built from the combined raw sums of the two long-term
                        // slots and rounded once, in the same way as ShortTermCG.
                        schedulePTIDtlsJson1.CapitalGainsPTI.LongTermCG.AmountOfInc = (long)Math.Round(num7);
                        schedulePTIDtlsJson1.CapitalGainsPTI.LongTermCG.CurrYrLossShareByInvstFund = (long)Math.Round(num8);
                        schedulePTIDtlsJson1.CapitalGainsPTI.LongTermCG.NetIncomeLoss = (long)Math.Round(num9);
                        schedulePTIDtlsJson1.CapitalGainsPTI.LongTermCG.TDSAmount = (long)Math.Round(num10);
                        // IncClmdPTI holds a list instead of a single slot, so its collection is
                        // created before the exempt-income scan. An empty list stays in place when
                        // nothing matches.
                        schedulePTIDtlsJson1.IncClmdPTI = new SchedulePTIDtlsJson.IncClmdPTIJson();
                        schedulePTIDtlsJson1.IncClmdPTI.IncClmdExmptDtls = new List<SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson>();
                        // The totals and flag are cleared so TotalSec23FBB counts only
                        // exempt-income rows.
                        num7 = 0;
                        num8 = 0;
                        num9 = 0;
                        num10 = 0;
                        num11 = 0;
                        int num24 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = this.i;
                        while (this.j <= num24)
                        {
                            // This test still includes num11 == 0, but the body never sets the
                            // flag. Every row in the group labelled "SectionBIncomeExmptDetails"
                            // is therefore taken, and each one adds a list item.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(num11 == 0, Operators.CompareObjectEqual((object)str1, (object)this.sprPTI_Sheet1.Cells[this.j, 0].Value, false)), Operators.CompareString(str2, this.sprPTI_Sheet1.Cells[this.j, 1].Text, false) == 0), Operators.CompareString(str, this.sprPTI_Sheet1.Cells[this.j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[this.j, 3].Text, "SectionBIncomeExmptDetails", false) == 0)))
                            {
                                this.sprPTI_Sheet1.Cells[this.j, 9].Text = "a";
                                // Column 4 supplies each item's section code. No other scan in
                                // this method reads that column.
                                SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson incClmdExmptDtlsJson = new SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson()
                                {
                                    SectionCode = this.sprPTI_Sheet1.Cells[this.j, 4].Text
                                };
                                // Only columns 5, 7 and 8 are written into the item. Column 6 is
                                // still added to num8, which no later line reads.
                                incClmdExmptDtlsJson.SecBCIncExmptDtl = new SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson.SecBCIncExmptDtlJson();
                                incClmdExmptDtlsJson.SecBCIncExmptDtl.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value)));
                                incClmdExmptDtlsJson.SecBCIncExmptDtl.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value)));
                                incClmdExmptDtlsJson.SecBCIncExmptDtl.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value)));
                                num7 = num7 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value));
                                num8 = num8 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value));
                                num9 = num9 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value));
                                num10 = num10 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value));
                                // Items are appended in grid order, top to bottom from row i.
                                schedulePTIDtlsJson1.IncClmdPTI.IncClmdExmptDtls.Add(incClmdExmptDtlsJson);
                            }
                            this.j++;
                        }
                        // TotalSec23FBB takes the rounded sums of columns 5, 7 and 8 over all
                        // listed items. With no matching row, the list is empty and the three
                        // totals are 0.
                        schedulePTIDtlsJson1.IncClmdPTI.TotalSec23FBB = new SchedulePTIDtlsJson.IncClmdPTIJson.TotalSec23FBBJson();
                        schedulePTIDtlsJson1.IncClmdPTI.TotalSec23FBB.AmountOfInc = (long)Math.Round(num7);
                        schedulePTIDtlsJson1.IncClmdPTI.TotalSec23FBB.NetIncomeLoss = (long)Math.Round(num9);
                        schedulePTIDtlsJson1.IncClmdPTI.TotalSec23FBB.TDSAmount = (long)Math.Round(num10);
                        // The totals and flag are cleared again so the other-source total starts
                        // from zero.
                        num7 = 0;
                        num8 = 0;
                        num9 = 0;
                        num10 = 0;
                        num11 = 0;
                        // OS_Dividend and OS_Others use the three-amount type, filled from columns
                        // 5, 7 and 8.
                        schedulePTIDtlsJson1.OS_Dividend = new SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        int num27 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = this.i;
                        while (this.j <= num27)
                        {
                            // This is the same match test, for the label "Dividend". As in the
                            // other single-slot scans, only the first match is taken.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(num11 == 0, Operators.CompareObjectEqual((object)str1, (object)this.sprPTI_Sheet1.Cells[this.j, 0].Value, false)), Operators.CompareString(str2, this.sprPTI_Sheet1.Cells[this.j, 1].Text, false) == 0), Operators.CompareString(str, this.sprPTI_Sheet1.Cells[this.j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[this.j, 3].Text, "Dividend", false) == 0)))
                            {
                                this.sprPTI_Sheet1.Cells[this.j, 9].Text = "a";
                                num11 = 1;
                                schedulePTIDtlsJson1.OS_Dividend.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value)));
                                schedulePTIDtlsJson1.OS_Dividend.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value)));
                                schedulePTIDtlsJson1.OS_Dividend.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value)));
                                num7 = num7 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value));
                                num8 = num8 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value));
                                num9 = num9 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value));
                                num10 = num10 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value));
                            }
                            this.j++;
                        }
                        // No Dividend row for this group, so its three amounts are set to zero.
                        if (num11 == 0)
                        {
                            schedulePTIDtlsJson1.OS_Dividend.AmountOfInc = (long)0;
                            schedulePTIDtlsJson1.OS_Dividend.NetIncomeLoss = (long)0;
                            schedulePTIDtlsJson1.OS_Dividend.TDSAmount = (long)0;
                        }
                        // Only the flag is reset, so the Others values add onto the Dividend sums
                        // held in num7 to num10.
                        num11 = 0;
                        schedulePTIDtlsJson1.OS_Others = new SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        int num30 = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
                        this.j = this.i;
                        while (this.j <= num30)
                        {
                            // This is the same match test, for the label "Others". The comparison
                            // is case-sensitive, so only that exact spelling matches.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(num11 == 0, Operators.CompareObjectEqual((object)str1, (object)this.sprPTI_Sheet1.Cells[this.j, 0].Value, false)), Operators.CompareString(str2, this.sprPTI_Sheet1.Cells[this.j, 1].Text, false) == 0), Operators.CompareString(str, this.sprPTI_Sheet1.Cells[this.j, 2].Text, false) == 0), Operators.CompareString(this.sprPTI_Sheet1.Cells[this.j, 3].Text, "Others", false) == 0)))
                            {
                                this.sprPTI_Sheet1.Cells[this.j, 9].Text = "a";
                                num11 = 1;
                                schedulePTIDtlsJson1.OS_Others.AmountOfInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value)));
                                schedulePTIDtlsJson1.OS_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value)));
                                schedulePTIDtlsJson1.OS_Others.TDSAmount = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value)));
                                num7 = num7 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 5].Value));
                                num8 = num8 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 6].Value));
                                num9 = num9 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 7].Value));
                                num10 = num10 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[this.j, 8].Value));
                            }
                            this.j++;
                        }
                        // No Others row for this group, so its three amounts are set to zero.
                        if (num11 == 0)
                        {
                            schedulePTIDtlsJson1.OS_Others.AmountOfInc = (long)0;
                            schedulePTIDtlsJson1.OS_Others.NetIncomeLoss = (long)0;
                            schedulePTIDtlsJson1.OS_Others.TDSAmount = (long)0;
                        }
                        // IncOthSrc is the rounded total of the Dividend and Others slots. For
                        // example, 49.6 and 50.6 give 100.2, stored as 100, while the slots hold
                        // 50 and 51.
                        schedulePTIDtlsJson1.IncOthSrc = new SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        schedulePTIDtlsJson1.IncOthSrc.AmountOfInc = (long)Math.Round(num7);
                        schedulePTIDtlsJson1.IncOthSrc.NetIncomeLoss = (long)Math.Round(num9);
                        schedulePTIDtlsJson1.IncOthSrc.TDSAmount = (long)Math.Round(num10);
                        // The entry is added whether or not any category matched. A row whose
                        // column 3 holds none of the labels still yields an entry whose slots are
                        // all zero, unless rows below it share its keys.
                        ITR7.SchedulePTI.SchedulePTIDtls.Add(schedulePTIDtlsJson1);
                    }
                    // i advances by one. Rows marked during this pass are skipped when i reaches
                    // them.
                    this.i++;
                }
            }
            // This clean-up sits outside the count check, so it runs on every call. It erases the
            // "a" markers so that a later call treats every row as not yet taken.
            int nonEmptyRowCount = this.sprPTI_Sheet1.NonEmptyRowCount - 1;
            this.i = 0;
            while (this.i <= nonEmptyRowCount)
            {
                // Column 9 is set to empty text, which is the exact value the outer loop's check
                // tests for.
                this.sprPTI_Sheet1.Cells[this.i, 9].Text = "";
                this.i++;
            }
        }
    }
}
