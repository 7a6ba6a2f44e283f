/*
 * Builds the SchedulePTI section of an ITR7 JSON object from the rows of the PTI spreadsheet
 * sheet. Rows with the same source (column 0), name (column 1) and PAN (column 2) form one group,
 * and each group becomes one detail entry. Column 3 names each row's category, and columns 5 to 8
 * hold its amounts. Column 9 is scratch space: a row that has been copied into an entry gets the
 * marker "a", so that a later pass of the outer loop does not start a second entry from it. The
 * final loop clears every marker, so the method expects column 9 to be empty when it starts.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{

    public partial class frmITR7_26
    {
        /// <summary>
        /// Walks the sheet top to bottom. Each row that has no marker in column 9 opens a new
        /// entry, keyed by that row's source, name and PAN. For each category, the method then
        /// scans from that row to the last row and copies the matching rows into the entry.
        /// Short-term gains, long-term gains, the exemption details and other-source income also
        /// get totals, which are summed from the unrounded cell values. ITR7 is passed by ref, and
        /// its SchedulePTI is replaced only when the sheet has rows.
        /// </summary>
        private void GenerateSchedulePTI(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            // Per-category flag: 0 while no matching row has been taken for the current category,
            // and 1 after one has. It is reset before each category scan.
            short x = 0;
            // Group keys taken from the starting row. Every later row must equal all three of them
            // to count as part of the same group.
            string PTIInvstSrc = string.Empty;
            string PTIInvstName = string.Empty;
            string PTIInvstPAN = string.Empty;
            // Running sums of raw cell values, before any rounding. They are reset before the
            // short-term, long-term, exemption and other-source blocks, and each of those totals
            // comes from them.
            double AmtOfInc = 0.0;
            double CurrYrLoss = 0.0;
            double NetIncLoss = 0.0;
            double TDSAmt = 0.0;
            // With no rows, SchedulePTI is left as it was on the passed object, but the cleanup
            // loop at the end still runs.
            if (sprPTI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.SchedulePTI = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson();
                ITR7.SchedulePTI.SchedulePTIDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson>();
                // i and j are members of the form, not locals, so this method overwrites whatever
                // they held before.
                for (i = 0; i <= sprPTI_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    // Only the PAN key is trimmed. The source key comes from the cell Value, while
                    // the name and PAN keys come from the cell Text.
                    PTIInvstPAN = Strings.Trim(sprPTI_Sheet1.Cells[i, 2].Text);
                    PTIInvstSrc = Conversions.ToString(sprPTI_Sheet1.Cells[i, 0].Value);
                    PTIInvstName = sprPTI_Sheet1.Cells[i, 1].Text;
                    // CompareString treats a null string and "" as equal, so a row whose column 9
                    // text is blank in either way counts as unclaimed and starts a new entry.
                    if (Operators.CompareString(sprPTI_Sheet1.Cells[i, 9].Text, "", false) == 0)
                    {
                        // Create new entry
                        var schedulePTIDtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson();
                        schedulePTIDtls.InvstmntCvrdUs115UA115UB = Conversions.ToString(sprPTI_Sheet1.Cells[i, 0].Value);
                        // The column 1 text is converted to a long, so it must be numeric. If it
                        // is not, Conversions.ToLong throws, and the whole schedule build stops
                        // part way with markers still set in column 9.
                        schedulePTIDtls.BusinessName = Conversions.ToLong(sprPTI_Sheet1.Cells[i, 1].Text.Trim());
                        schedulePTIDtls.BusinessPAN = sprPTI_Sheet1.Cells[i, 2].Text;
                        // Reset here so that the house-property scan can take one matching row for
                        // this entry.
                        x = 0;
                        schedulePTIDtls.IncFromHP = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        // The scan starts at the group's starting row, not at row 0. Any earlier
                        // row of the same group would already have started its own entry and
                        // claimed the rows below it.
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // Operators.AndObject does not short-circuit, so every comparison runs
                            // on every row. The x == 0 term lets only the first matching row of
                            // this category through. A second row with the same keys and category
                            // is neither copied nor marked, so when the outer loop reaches it, it
                            // opens an entry of its own. That entry scans only from that row down.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(x == 0, Operators.CompareObjectEqual(PTIInvstSrc, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(PTIInvstName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PTIInvstPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "House Property", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                x = 1;
                                // Conversion.Val gives 0 for empty or non-numeric cells.
                                // Math.Round rounds halves to the even number, so 2.5 becomes 2
                                // and 3.5 becomes 4 before the cast to long.
                                schedulePTIDtls.IncFromHP.AmountOfInc = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value));
                                schedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value));
                                schedulePTIDtls.IncFromHP.NetIncomeLoss = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value));
                                schedulePTIDtls.IncFromHP.TDSAmount = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value));
                            }
                        }
                        // If no row matched, the four fields are set to zero explicitly, so the
                        // part is still written with values.
                        if (x == 0)
                        {
                            schedulePTIDtls.IncFromHP.AmountOfInc = 0L;
                            schedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtls.IncFromHP.NetIncomeLoss = 0L;
                            schedulePTIDtls.IncFromHP.TDSAmount = 0L;
                        }

                        // The capital-gains part holds four category parts and two totals. The
                        // sums are cleared here so that the short-term total covers only the two
                        // short-term categories.
                        schedulePTIDtls.CapitalGainsPTI = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.CapitalGainsPTIJson();
                        AmtOfInc = 0.0;
                        CurrYrLoss = 0.0;
                        NetIncLoss = 0.0;
                        TDSAmt = 0.0;
                        x = 0;
                        schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(x == 0, Operators.CompareObjectEqual(PTIInvstSrc, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(PTIInvstName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PTIInvstPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "STCG_Sec111A", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                x = 1;
                                schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value));
                                schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value));
                                schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value));
                                schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value));
                                // The unrounded cell value is added to the sum, not the rounded
                                // field. The total can therefore differ from the sum of the
                                // rounded parts.
                                AmtOfInc = AmtOfInc + Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                CurrYrLoss = CurrYrLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                NetIncLoss = NetIncLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                TDSAmt = TDSAmt + Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        if (x == 0)
                        {
                            schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = 0L;
                            schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = 0L;
                            schedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount = 0L;
                        }
                        // x is reset, but the sums are kept, so the STCG_Others row is added to
                        // the STCG_Sec111A row already summed.
                        x = 0;
                        schedulePTIDtls.CapitalGainsPTI.STCG_Others = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // Same matching rule as the earlier scans, with "STCG_Others" as the
                            // category. Only the first matching row is taken.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(x == 0, Operators.CompareObjectEqual(PTIInvstSrc, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(PTIInvstName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PTIInvstPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "STCG_Others", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                x = 1;
                                schedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value));
                                schedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value));
                                schedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value));
                                schedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value));
                                AmtOfInc = AmtOfInc + Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                CurrYrLoss = CurrYrLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                NetIncLoss = NetIncLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                TDSAmt = TDSAmt + Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        // Zeros are written when the group has no STCG_Others row. This does not
                        // change the running sums.
                        if (x == 0)
                        {
                            schedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc = 0L;
                            schedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss = 0L;
                            schedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount = 0L;
                        }

                        // The short-term total is the rounded sum of the two short-term rows. For
                        // example, 100.5 and 200.25 give parts of 100 and 200 but a total of
                        // round(300.75) = 301.
                        schedulePTIDtls.CapitalGainsPTI.ShortTermCG = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        schedulePTIDtls.CapitalGainsPTI.ShortTermCG.AmountOfInc = (long)Math.Round(AmtOfInc);
                        schedulePTIDtls.CapitalGainsPTI.ShortTermCG.CurrYrLossShareByInvstFund = (long)Math.Round(CurrYrLoss);
                        schedulePTIDtls.CapitalGainsPTI.ShortTermCG.NetIncomeLoss = (long)Math.Round(NetIncLoss);
                        schedulePTIDtls.CapitalGainsPTI.ShortTermCG.TDSAmount = (long)Math.Round(TDSAmt);
                        // The sums are cleared so that the long-term total does not include
                        // short-term amounts.
                        AmtOfInc = 0.0;
                        CurrYrLoss = 0.0;
                        NetIncLoss = 0.0;
                        TDSAmt = 0.0;
                        x = 0;
                        schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // The category text must be exactly "LTCG_Sec112A". The comparison is
                            // binary, so case and spaces matter.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(x == 0, Operators.CompareObjectEqual(PTIInvstSrc, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(PTIInvstName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PTIInvstPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "LTCG_Sec112A", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                x = 1;
                                schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value));
                                schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value));
                                schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value));
                                schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value));
                                AmtOfInc = AmtOfInc + Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                CurrYrLoss = CurrYrLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                NetIncLoss = NetIncLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                TDSAmt = TDSAmt + Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        if (x == 0)
                        {
                            schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = 0L;
                            schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = 0L;
                            schedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = 0L;
                        }
                        // The sums are left running, so LongTermCG covers both long-term rows.
                        x = 0;
                        schedulePTIDtls.CapitalGainsPTI.LTCG_Others = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(x == 0, Operators.CompareObjectEqual(PTIInvstSrc, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(PTIInvstName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PTIInvstPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "LTCG_Others", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                x = 1;
                                schedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value));
                                schedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value));
                                schedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value));
                                schedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value));
                                AmtOfInc = AmtOfInc + Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                CurrYrLoss = CurrYrLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                NetIncLoss = NetIncLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                TDSAmt = TDSAmt + Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        if (x == 0)
                        {
                            schedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc = 0L;
                            schedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = 0L;
                            schedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = 0L;
                            schedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount = 0L;
                        }
                        // Built in the same way as ShortTermCG, but from the LTCG_Sec112A and
                        // LTCG_Others rows scanned after the last reset.
                        schedulePTIDtls.CapitalGainsPTI.LongTermCG = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        schedulePTIDtls.CapitalGainsPTI.LongTermCG.AmountOfInc = (long)Math.Round(AmtOfInc);
                        schedulePTIDtls.CapitalGainsPTI.LongTermCG.CurrYrLossShareByInvstFund = (long)Math.Round(CurrYrLoss);
                        schedulePTIDtls.CapitalGainsPTI.LongTermCG.NetIncomeLoss = (long)Math.Round(NetIncLoss);
                        schedulePTIDtls.CapitalGainsPTI.LongTermCG.TDSAmount = (long)Math.Round(TDSAmt);


                        // The exemption details are a list rather than a single part, because one
                        // group can have several exemption rows.
                        schedulePTIDtls.IncClmdPTI = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson();
                        schedulePTIDtls.IncClmdPTI.IncClmdExmptDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson>();
                        AmtOfInc = 0.0;
                        CurrYrLoss = 0.0;
                        NetIncLoss = 0.0;
                        TDSAmt = 0.0;
                        // Unlike the other scans, this loop never sets x to 1. Every matching row
                        // is therefore taken, and each one becomes its own list item.
                        x = 0;

                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // The category is "SectionBIncomeExmptDetails". Column 4 of such rows
                            // holds the section code.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(x == 0, Operators.CompareObjectEqual(PTIInvstSrc, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(PTIInvstName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PTIInvstPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "SectionBIncomeExmptDetails", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                var incClmdExmptDtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson();
                                // The section code is copied as text, without trimming.
                                incClmdExmptDtls.SectionCode = sprPTI_Sheet1.Cells[j, 4].Text;
                                incClmdExmptDtls.SecBCIncExmptDtl = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson.SecBCIncExmptDtlJson();
                                // Each item gets the amount, net income/loss and TDS columns (5, 7
                                // and 8), each rounded on its own.
                                incClmdExmptDtls.SecBCIncExmptDtl.AmountOfInc = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value));
                                incClmdExmptDtls.SecBCIncExmptDtl.NetIncomeLoss = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value));
                                incClmdExmptDtls.SecBCIncExmptDtl.TDSAmount = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value));
                                // Each item's raw values are summed here, and those sums make the
                                // TotalSec23FBB part below.
                                AmtOfInc = AmtOfInc + Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                CurrYrLoss = CurrYrLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                NetIncLoss = NetIncLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                TDSAmt = TDSAmt + Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                                // The item is added only after it has been filled. The list stays
                                // empty when the group has no exemption rows.
                                schedulePTIDtls.IncClmdPTI.IncClmdExmptDtls.Add(incClmdExmptDtls);
                            }
                        }

                        // The total covers all exemption rows of the group. For example, amounts
                        // of 10.4 and 20.4 give items of 10 and 20 and a total of round(30.8) =
                        // 31. With no rows, every total is 0.
                        schedulePTIDtls.IncClmdPTI.TotalSec23FBB = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.TotalSec23FBBJson();
                        schedulePTIDtls.IncClmdPTI.TotalSec23FBB.AmountOfInc = (long)Math.Round(AmtOfInc);
                        schedulePTIDtls.IncClmdPTI.TotalSec23FBB.NetIncomeLoss = (long)Math.Round(NetIncLoss);
                        schedulePTIDtls.IncClmdPTI.TotalSec23FBB.TDSAmount = (long)Math.Round(TDSAmt);
                        // The sums are cleared before the other-source categories, so the
                        // exemption amounts do not reach IncOthSrc.
                        AmtOfInc = 0.0;
                        CurrYrLoss = 0.0;
                        NetIncLoss = 0.0;
                        TDSAmt = 0.0;
                        x = 0;
                        // The other-source parts use a different part type from the capital-gains
                        // ones. Only the amount, net income/loss and TDS are written.
                        schedulePTIDtls.OS_Dividend = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // Only the first "Dividend" row of the group is taken, as in the
                            // single-row scans above.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(x == 0, Operators.CompareObjectEqual(PTIInvstSrc, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(PTIInvstName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PTIInvstPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "Dividend", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                x = 1;
                                schedulePTIDtls.OS_Dividend.AmountOfInc = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value));
                                schedulePTIDtls.OS_Dividend.NetIncomeLoss = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value));
                                schedulePTIDtls.OS_Dividend.TDSAmount = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value));
                                AmtOfInc = AmtOfInc + Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                CurrYrLoss = CurrYrLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                NetIncLoss = NetIncLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                TDSAmt = TDSAmt + Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        // With no dividend row, the three fields are written as zero.
                        if (x == 0)
                        {
                            schedulePTIDtls.OS_Dividend.AmountOfInc = 0L;
                            schedulePTIDtls.OS_Dividend.NetIncomeLoss = 0L;
                            schedulePTIDtls.OS_Dividend.TDSAmount = 0L;
                        }
                        // x is reset while the sums are kept, so IncOthSrc will cover the dividend
                        // row and the "Others" row.
                        x = 0;
                        schedulePTIDtls.OS_Others = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // The category text must equal "Others" exactly. A row whose category
                            // matches none of the scanned names is never marked and never copied
                            // into any part.
                            if (Conversions.ToBoolean(Operators.AndObject(Operators.AndObject(Operators.AndObject(Operators.AndObject(x == 0, Operators.CompareObjectEqual(PTIInvstSrc, sprPTI_Sheet1.Cells[j, 0].Value, false)), Operators.CompareString(PTIInvstName, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0), Operators.CompareString(PTIInvstPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0), Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "Others", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                x = 1;
                                schedulePTIDtls.OS_Others.AmountOfInc = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value));
                                schedulePTIDtls.OS_Others.NetIncomeLoss = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value));
                                schedulePTIDtls.OS_Others.TDSAmount = (long)Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value));
                                AmtOfInc = AmtOfInc + Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                CurrYrLoss = CurrYrLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                NetIncLoss = NetIncLoss + Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                TDSAmt = TDSAmt + Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        // With no "Others" row, its three fields are written as zero.
                        if (x == 0)
                        {
                            schedulePTIDtls.OS_Others.AmountOfInc = 0L;
                            schedulePTIDtls.OS_Others.NetIncomeLoss = 0L;
                            schedulePTIDtls.OS_Others.TDSAmount = 0L;
                        }
                        // Other-source total: for example, a dividend of 500.5 and others of 99.5
                        // give 600 here, while the parts round to 500 and 100.
                        schedulePTIDtls.IncOthSrc = new BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        schedulePTIDtls.IncOthSrc.AmountOfInc = (long)Math.Round(AmtOfInc);
                        schedulePTIDtls.IncOthSrc.NetIncomeLoss = (long)Math.Round(NetIncLoss);
                        schedulePTIDtls.IncOthSrc.TDSAmount = (long)Math.Round(TDSAmt);
                        // The entry is appended only for unclaimed starting rows. The order of
                        // entries follows the order of those rows in the sheet.
                        ITR7.SchedulePTI.SchedulePTIDtls.Add(schedulePTIDtls);
                    }
                }
            }
            // Clears every marker so that the next call starts with column 9 empty. This runs even
            // when the sheet had no rows.
            for (i = 0; i <= sprPTI_Sheet1.NonEmptyRowCount - 1; i++)
                sprPTI_Sheet1.Cells[i, 9].Text = "";
        }
    }
}
