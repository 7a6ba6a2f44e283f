/*
 * Turns the rows of the sprPTI_Sheet1 grid into the SchedulePTI part of an ITR7 JSON object, one
 * SchedulePTIDtls entry for each row that is not yet marked. Columns 0 to 2 of a row form its key,
 * column 3 names a category, column 4 holds a section code, columns 5 to 8 hold amounts and column
 * 9 holds a marker. For each unmarked row, the method tests that row against a fixed list of
 * category names in turn. The block for the matching name is filled and the other blocks are
 * filled with zeros. It then scans from that row to the end for every SectionBIncomeExmptDetails
 * row with the same key. Rows it consumes get "a" in column 9, and those marks stay in the grid,
 * so they affect both the rest of this pass and any later call.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// When the grid has no non-empty rows, SchedulePTI is not assigned, so it keeps whatever
        /// value it had before the call. Text that Conversions.ToLong or a checked cast can't
        /// handle raises an exception partway through, and any column 9 marks written up to that
        /// point remain in the grid.
        /// </summary>
        private void GenerateSchedulePTI(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Match flag shared by the category scans. Each scan resets it to 0 and sets it to 1
            // when row i matches. It is tested afterwards to decide whether the block must be
            // filled with zeros instead.
            short b;
            if (sprPTI_Sheet1.NonEmptyRowCount > 0)
            {
                // The schedule and its list are created fresh here, so entries from an earlier
                // SchedulePTI object are replaced, not appended to.
                ITR7.SchedulePTI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson();
                ITR7.SchedulePTI.SchedulePTIDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson>();
                // The bound is read once, so the outer loop covers rows 0 to NonEmptyRowCount - 1
                // as counted at the start. Marks written during the pass don't change that range.
                int loopTo = sprPTI_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    // These three values are the key that every scan below compares against.
                    // Column 0 is compared by Value with a binary object comparison, and columns 1
                    // and 2 are compared by their displayed Text.
                    string InvestmentPAN = Conversions.ToString(sprPTI_Sheet1.Cells[i, 0].Value);
                    string InvestorName = sprPTI_Sheet1.Cells[i, 1].Text;
                    string PartnershipId = Strings.Trim(sprPTI_Sheet1.Cells[i, 2].Text);
                    // Any non-empty text in column 9 means the row was already consumed. That
                    // happens either through a SectionBIncomeExmptDetails scan started from an
                    // earlier row or through marks left by a previous call. Such a row gets no
                    // entry of its own.
                    if (Operators.CompareString(sprPTI_Sheet1.Cells[i, 9].Text, "", false) != 0)
                    {
                        continue;
                    }
                    // Each unmarked row yields exactly one entry. If its category matches none of
                    // the names tested below, all its category blocks hold zeros and row i itself
                    // stays unmarked.
                    var SchedulePTIDtlsVar = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson();
                    SchedulePTIDtlsVar.InvstmntCvrdUs115UA115UB = Conversions.ToString(sprPTI_Sheet1.Cells[i, 0].Value);
                    // Conversions.ToLong parses the trimmed column 1 text as a number, so
                    // non-numeric text there throws an InvalidCastException and stops the whole
                    // method.
                    SchedulePTIDtlsVar.BusinessName = Conversions.ToLong(sprPTI_Sheet1.Cells[i, 1].Text.Trim());
                    SchedulePTIDtlsVar.BusinessPAN = sprPTI_Sheet1.Cells[i, 2].Text;
                    // House Property scan. The condition joins b == 0 and the four column tests
                    // with AndObject, which evaluates every operand, so all the cells are read
                    // before the result is decided.
                    b = 0;
                    int loopTo1 = sprPTI_Sheet1.NonEmptyRowCount - 1;
                    // Both branches of the body end in break, so this loop only ever tests row j =
                    // i. A later row with the same key and category is not merged here; it becomes
                    // an entry of its own when the outer loop reaches it.
                    for (j = i; j <= loopTo1; j++)
                    {
                        // The whole conjunction is compared with false, so a mismatch on row i
                        // leaves b at 0 and exits at once.
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(b == (short)0, Operators.CompareObjectEqual(InvestmentPAN, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(InvestorName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PartnershipId, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "House Property", false) == 0)) == false)
                        {
                            break;
                        }
                        // The outer loop never revisits row i, so this mark matters mainly for a
                        // later call, which skips any row whose column 9 is non-empty.
                        sprPTI_Sheet1.Cells[j, 9].Text = "a";
                        b = 1;
                        SchedulePTIDtlsVar.IncFromHP = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        // Conversion.Val reads the leading numeric part of the value, so "1250.5
                        // Rs" gives 1250.5 and "abc" gives 0. Math.Round rounds a midpoint to
                        // even, so 2.5 gives 2 and 3.5 gives 4. The checked cast throws
                        // OverflowException outside the long range.
                        SchedulePTIDtlsVar.IncFromHP.AmountOfInc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value))));
                        SchedulePTIDtlsVar.IncFromHP.CurrYrLossShareByInvstFund = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value))));
                        SchedulePTIDtlsVar.IncFromHP.NetIncomeLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value))));
                        SchedulePTIDtlsVar.IncFromHP.TDSAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value))));
                        break;
                    }
                    // No match on row i: the block is still created, with zeros, so every entry
                    // carries an IncFromHP object.
                    if (b == (short)0)
                    {
                        SchedulePTIDtlsVar.IncFromHP = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.IncFromHP.AmountOfInc = 0L;
                        SchedulePTIDtlsVar.IncFromHP.CurrYrLossShareByInvstFund = 0L;
                        SchedulePTIDtlsVar.IncFromHP.NetIncomeLoss = 0L;
                        SchedulePTIDtlsVar.IncFromHP.TDSAmount = 0L;
                    }
                    SchedulePTIDtlsVar.CapitalGainsPTI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.CapitalGainsPTIJson(); // STCG
                    // Running sums for the ShortTermCG totals. Both STCG scans add to them, and
                    // they stay doubles so that rounding happens once, on the total.
                    var AmountOfIncST = 0.0d;
                    var CurrYrLossShareByInvstFundST = 0.0d;
                    var NetIncomeLossST = 0.0d;
                    var TDSAmountST = 0.0d;
                    // b must be reset before each scan. Otherwise a match in the previous category
                    // would make the b == 0 term false and end this scan at once.
                    b = 0;
                    int loopTo2 = sprPTI_Sheet1.NonEmptyRowCount - 1;
                    for (j = i; j <= loopTo2; j++)
                    {
                        // Same single-row test as the House Property scan, with STCG_Sec111A as
                        // the category. On a match, the column values also go into the ST sums.
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(b == (short)0, Operators.CompareObjectEqual(InvestmentPAN, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(InvestorName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PartnershipId, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "STCG_Sec111A", false) == 0)) == false)
                        {
                            break;
                        }
                        sprPTI_Sheet1.Cells[j, 9].Text = "a";
                        b = 1;
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A.TDSAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value))));
                        // The sums take the unrounded Val results, so ShortTermCG is rounded from
                        // the raw amounts rather than from the already rounded block fields.
                        AmountOfIncST += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value));
                        CurrYrLossShareByInvstFundST += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value));
                        NetIncomeLossST += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value));
                        TDSAmountST += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value));
                        break;
                    }
                    // No STCG_Sec111A match on row i: a zero block is written so the field is
                    // never left unset.
                    if (b == (short)0)
                    {
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Sec111A.TDSAmount = 0L;
                    }
                    // Reset before the STCG_Others scan, for the same reason as before the
                    // previous scan.
                    b = 0;
                    int loopTo3 = sprPTI_Sheet1.NonEmptyRowCount - 1;
                    for (j = i; j <= loopTo3; j++)
                    {
                        // Single-row test for STCG_Others; on a match it adds to the same ST sums
                        // as STCG_Sec111A.
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(b == (short)0, Operators.CompareObjectEqual(InvestmentPAN, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(InvestorName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PartnershipId, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "STCG_Others", false) == 0)) == false)
                        {
                            break;
                        }
                        sprPTI_Sheet1.Cells[j, 9].Text = "a";
                        b = 1;
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others.AmountOfInc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others.NetIncomeLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others.TDSAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value))));
                        AmountOfIncST += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value));
                        CurrYrLossShareByInvstFundST += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value));
                        NetIncomeLossST += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value));
                        TDSAmountST += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value));
                        break;
                    }
                    // Zero block when row i is not an STCG_Others row.
                    if (b == (short)0)
                    {
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others.AmountOfInc = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others.NetIncomeLoss = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.STCG_Others.TDSAmount = 0L;
                    }
                    // Each scan looks only at row i, and a row has one category, so at most one of
                    // the two STCG blocks adds to the sums. For example, row i with category
                    // STCG_Others and 1200.6 in column 5 gives STCG_Others.AmountOfInc 1201,
                    // STCG_Sec111A.AmountOfInc 0 and ShortTermCG.AmountOfInc round(1200.6) = 1201.
                    SchedulePTIDtlsVar.CapitalGainsPTI.ShortTermCG = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                    // For a row of any other category the sums stay 0.0 and every ShortTermCG
                    // field comes out as 0.
                    SchedulePTIDtlsVar.CapitalGainsPTI.ShortTermCG.AmountOfInc = checked((long)Math.Round(AmountOfIncST));
                    SchedulePTIDtlsVar.CapitalGainsPTI.ShortTermCG.CurrYrLossShareByInvstFund = checked((long)Math.Round(CurrYrLossShareByInvstFundST));
                    SchedulePTIDtlsVar.CapitalGainsPTI.ShortTermCG.NetIncomeLoss = checked((long)Math.Round(NetIncomeLossST));
                    SchedulePTIDtlsVar.CapitalGainsPTI.ShortTermCG.TDSAmount = checked((long)Math.Round(TDSAmountST));
                    // LTCG
                    var AmountOfIncLT = 0.0d;
                    // Running sums for LongTermCG, filled by the LTCG_Sec112A and LTCG_Others
                    // scans just as the ST sums were filled.
                    var CurrYrLossShareByInvstFundLT = 0.0d;
                    var NetIncomeLossLT = 0.0d;
                    var TDSAmountLT = 0.0d;
                    // Reset before the LTCG_Sec112A scan so that the earlier STCG_Others result
                    // can't cut it short.
                    b = 0;
                    int loopTo4 = sprPTI_Sheet1.NonEmptyRowCount - 1;
                    for (j = i; j <= loopTo4; j++)
                    {
                        // Single-row test as above, with LTCG_Sec112A as the category.
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(b == (short)0, Operators.CompareObjectEqual(InvestmentPAN, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(InvestorName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PartnershipId, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "LTCG_Sec112A", false) == 0)) == false)
                        {
                            break;
                        }
                        sprPTI_Sheet1.Cells[j, 9].Text = "a";
                        b = 1;
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value))));
                        // Raw values go into the LT sums; the block fields above hold the
                        // individually rounded copies.
                        AmountOfIncLT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value));
                        CurrYrLossShareByInvstFundLT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value));
                        NetIncomeLossLT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value));
                        TDSAmountLT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value));
                        break;
                    }
                    // Zero block when row i is not an LTCG_Sec112A row.
                    if (b == (short)0)
                    {
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = 0L;
                    }
                    // Reset before the LTCG_Others scan.
                    b = 0;
                    int loopTo5 = sprPTI_Sheet1.NonEmptyRowCount - 1;
                    for (j = i; j <= loopTo5; j++)
                    {
                        // Single-row test for LTCG_Others; a match also adds to the LT sums.
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(b == (short)0, Operators.CompareObjectEqual(InvestmentPAN, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(InvestorName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PartnershipId, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "LTCG_Others", false) == 0)) == false)
                        {
                            break;
                        }
                        sprPTI_Sheet1.Cells[j, 9].Text = "a";
                        b = 1;
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others.AmountOfInc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value))));
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others.TDSAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value))));
                        AmountOfIncLT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value));
                        CurrYrLossShareByInvstFundLT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value));
                        NetIncomeLossLT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value));
                        TDSAmountLT += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value));
                        break;
                    }
                    // Zero block when row i is not an LTCG_Others row.
                    if (b == (short)0)
                    {
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others.AmountOfInc = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = 0L;
                        SchedulePTIDtlsVar.CapitalGainsPTI.LTCG_Others.TDSAmount = 0L;
                    }
                    // LongTermCG is rounded from the LT sums. For example, row i of category
                    // LTCG_Sec112A with 2.5 in column 8 gives TDSAmount 2, because the midpoint
                    // rounds to even.
                    SchedulePTIDtlsVar.CapitalGainsPTI.LongTermCG = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                    SchedulePTIDtlsVar.CapitalGainsPTI.LongTermCG.AmountOfInc = checked((long)Math.Round(AmountOfIncLT));
                    SchedulePTIDtlsVar.CapitalGainsPTI.LongTermCG.CurrYrLossShareByInvstFund = checked((long)Math.Round(CurrYrLossShareByInvstFundLT));
                    SchedulePTIDtlsVar.CapitalGainsPTI.LongTermCG.NetIncomeLoss = checked((long)Math.Round(NetIncomeLossLT));
                    SchedulePTIDtlsVar.CapitalGainsPTI.LongTermCG.TDSAmount = checked((long)Math.Round(TDSAmountLT));
                    // Unlike the single-valued blocks, IncClmdPTI holds a list that can take
                    // several rows of the grid.
                    SchedulePTIDtlsVar.IncClmdPTI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson();
                    SchedulePTIDtlsVar.IncClmdPTI.IncClmdExmptDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson>();
                    // Sums over every SectionBIncomeExmptDetails row found by the scan below; they
                    // become TotalSec23FBB.
                    var AmountlOfincSection10 = 0.0d;
                    var CurryrLossSharereprtinginin = 0.0d;
                    var NetincomeLoss = 0.0d;
                    var TDSAmountSection10 = 0.0d;
                    // With b at 0 and never set in this scan, the b == 0 term stays true, so every
                    // row from i to the end is tested.
                    b = 0;
                    int loopTo6 = sprPTI_Sheet1.NonEmptyRowCount - 1;
                    // This scan has no break. It walks every row from i to the last, and each row
                    // with the same key and the SectionBIncomeExmptDetails category adds one
                    // IncClmdExmptDtls item. Rows before i are never scanned.
                    for (j = i; j <= loopTo6; j++)
                    {
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(b == (short)0, Operators.CompareObjectEqual(InvestmentPAN, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(InvestorName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PartnershipId, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "SectionBIncomeExmptDetails", false) == 0)))
                        {
                            // Marking matched rows after i makes the outer loop skip them later,
                            // so they appear inside this entry's list rather than as entries of
                            // their own. The scan does not check column 9, so a row that is
                            // already marked is still added if its key and category fit.
                            sprPTI_Sheet1.Cells[j, 9].Text = "a";
                            var IncClmdExmptDtls_E = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson();
                            // Column 4 is read only for this category, as the item's SectionCode.
                            IncClmdExmptDtls_E.SectionCode = sprPTI_Sheet1.Cells[j, 4].Text;
                            IncClmdExmptDtls_E.SecBCIncExmptDtl = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson.SecBCIncExmptDtlJson();
                            // Only columns 5, 7 and 8 are copied into the item; column 6 is not.
                            IncClmdExmptDtls_E.SecBCIncExmptDtl.AmountOfInc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value))));
                            IncClmdExmptDtls_E.SecBCIncExmptDtl.NetIncomeLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value))));
                            IncClmdExmptDtls_E.SecBCIncExmptDtl.TDSAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value))));
                            // Example: two matching rows with 500 and 300.4 in column 5 give items
                            // with AmountOfInc 500 and 300, and a TotalSec23FBB.AmountOfInc of
                            // round(800.4) = 800.
                            AmountlOfincSection10 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value));
                            CurryrLossSharereprtinginin += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value));
                            NetincomeLoss += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value));
                            TDSAmountSection10 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value));
                            // Items are appended in grid order, starting at row i.
                            SchedulePTIDtlsVar.IncClmdPTI.IncClmdExmptDtls.Add(IncClmdExmptDtls_E);
                        }
                    }
                    // The total is built even when no row matched, giving zeros alongside an empty
                    // item list.
                    SchedulePTIDtlsVar.IncClmdPTI.TotalSec23FBB = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.TotalSec23FBBJson();
                    SchedulePTIDtlsVar.IncClmdPTI.TotalSec23FBB.AmountOfInc = checked((long)Math.Round(AmountlOfincSection10));
                    SchedulePTIDtlsVar.IncClmdPTI.TotalSec23FBB.NetIncomeLoss = checked((long)Math.Round(NetincomeLoss));
                    SchedulePTIDtlsVar.IncClmdPTI.TotalSec23FBB.TDSAmount = checked((long)Math.Round(TDSAmountSection10));
                    // Others
                    var AmountOfIncOS = 0.0d;
                    // Running sums for IncOthSrc, filled by the Dividend and Others scans.
                    var CurrYrLossShareByInvstFundOS = 0.0d;
                    var NetIncomeLossOS = 0.0d;
                    var TDSAmountOS = 0.0d;
                    // Reset before the Dividend scan.
                    b = 0;
                    int loopTo7 = sprPTI_Sheet1.NonEmptyRowCount - 1;
                    for (j = i; j <= loopTo7; j++)
                    {
                        // Single-row test for the Dividend category, ending in break on both
                        // branches like the other fixed-category scans.
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(b == (short)0, Operators.CompareObjectEqual(InvestmentPAN, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(InvestorName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PartnershipId, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "Dividend", false) == 0)) == false)
                        {
                            break;
                        }
                        sprPTI_Sheet1.Cells[j, 9].Text = "a";
                        b = 1;
                        // These blocks get AmountOfInc, NetIncomeLoss and TDSAmount from columns
                        // 5, 7 and 8.
                        SchedulePTIDtlsVar.OS_Dividend = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        SchedulePTIDtlsVar.OS_Dividend.AmountOfInc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value))));
                        SchedulePTIDtlsVar.OS_Dividend.NetIncomeLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value))));
                        SchedulePTIDtlsVar.OS_Dividend.TDSAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value))));
                        AmountOfIncOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value));
                        CurrYrLossShareByInvstFundOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value));
                        NetIncomeLossOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value));
                        TDSAmountOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value));
                        break;
                    }
                    // Zero block when row i is not a Dividend row.
                    if (b == (short)0)
                    {
                        SchedulePTIDtlsVar.OS_Dividend = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        SchedulePTIDtlsVar.OS_Dividend.AmountOfInc = 0L;
                        SchedulePTIDtlsVar.OS_Dividend.NetIncomeLoss = 0L;
                        SchedulePTIDtlsVar.OS_Dividend.TDSAmount = 0L;
                    }
                    // Reset before the Others scan.
                    b = 0;
                    int loopTo8 = sprPTI_Sheet1.NonEmptyRowCount - 1;
                    for (j = i; j <= loopTo8; j++)
                    {
                        // Single-row test for the category named exactly Others. The comparison is
                        // case-sensitive, so any other spelling falls through to the zero block.
                        if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(b == (short)0, Operators.CompareObjectEqual(InvestmentPAN, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(InvestorName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PartnershipId, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "Others", false) == 0)) == false)
                        {
                            break;
                        }
                        sprPTI_Sheet1.Cells[j, 9].Text = "a";
                        b = 1;
                        SchedulePTIDtlsVar.OS_Others = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        SchedulePTIDtlsVar.OS_Others.AmountOfInc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value))));
                        SchedulePTIDtlsVar.OS_Others.NetIncomeLoss = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value))));
                        SchedulePTIDtlsVar.OS_Others.TDSAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value))));
                        AmountOfIncOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 5].Value));
                        CurrYrLossShareByInvstFundOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 6].Value));
                        NetIncomeLossOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 7].Value));
                        TDSAmountOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[j, 8].Value));
                        break;
                    }
                    // Zero block when row i is not an Others row.
                    if (b == (short)0)
                    {
                        SchedulePTIDtlsVar.OS_Others = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        SchedulePTIDtlsVar.OS_Others.AmountOfInc = 0L;
                        SchedulePTIDtlsVar.OS_Others.NetIncomeLoss = 0L;
                        SchedulePTIDtlsVar.OS_Others.TDSAmount = 0L;
                    }
                    // IncOthSrc is the rounded sum of the Dividend and Others amounts. Since only
                    // row i is tested, it equals whichever of the two blocks matched, or zero.
                    SchedulePTIDtlsVar.IncOthSrc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                    SchedulePTIDtlsVar.IncOthSrc.AmountOfInc = checked((long)Math.Round(AmountOfIncOS));
                    SchedulePTIDtlsVar.IncOthSrc.NetIncomeLoss = checked((long)Math.Round(NetIncomeLossOS));
                    SchedulePTIDtlsVar.IncOthSrc.TDSAmount = checked((long)Math.Round(TDSAmountOS));
                    // The entry is added after all its blocks are set, one per unmarked row, in
                    // grid order.
                    ITR7.SchedulePTI.SchedulePTIDtls.Add(SchedulePTIDtlsVar);
                }
            }
        }
    }
}
