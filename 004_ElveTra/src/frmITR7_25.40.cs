/*
 * Builds the Schedule PTI part of an ITR-7 return object from the rows of the sprPTI_Sheet1 grid.
 * Rows that share the same values in columns 0, 1 and 2 are folded into one detail entry. Column 3
 * of each row names the income head it fills, and columns 5 to 8 hold its amounts. While it works,
 * the method writes "a" into column 9 of each row it consumes so the outer loop skips that row,
 * and it clears column 9 for all rows at the end, so that column is scratch state that must be
 * empty when the method starts. The loop counters i and j are not declared in the method, so they
 * belong to the form and keep their last values afterwards.
 */
using ElvaTec;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using BriteRex;
using BriteRex.API21;
using static BriteRex.API21.ITR1_25MainJson;
using Syncfusion.DocIO;
using Newtonsoft.Json;
using FarPoint.Win.Spread;


namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        #region schedule_PTI
        /// <summary>
        /// Fills ITR7.SchedulePTI only when the grid has at least one non-empty row; with an empty
        /// grid the SchedulePTI property is left as it was. Each amount is read with
        /// Conversion.Val, so text with no leading number counts as 0. It is then stored as a whole
        /// number using Math.Round's default banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
        /// </summary>
        private void GenerateSchedulePTI(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            // Set to 1 once a category scan has taken a row, so each single-valued category takes
            // only the first matching row at or below the current one. It is reset to 0 before
            // every scan.
            short AlreadyExist = 0;
            // Key of the entry being built: StrBPAN is the trimmed column 2 text, BSlNo the column
            // 0 value as text, and BDocSlNo the column 1 text. A row j belongs to the entry only
            // if all three compare equal using binary, case-sensitive comparison.
            string StrBPAN, BSlNo, BDocSlNo;
            // Despite the names, these four doubles are running sums reused for every subtotal.
            // They add raw, unrounded column 5 to 8 values across the categories of one group and
            // are zeroed before the next group.
            double STCG_Sec111A_AmtOfInc = 0, STCG_Sec111A_CurrYrLossShareByInvstFund = 0, STCG_Sec111A_NetIncomeLoss = 0, STCG_Sec111A_TDSAmount = 0;

            if (sprPTI_Sheet1.NonEmptyRowCount > 0)
            {
                // A new SchedulePTI object and an empty detail list replace whatever ITR7 held, so
                // each call rebuilds the schedule from the grid alone.
                ITR7.SchedulePTI = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson();
                ITR7.SchedulePTI.SchedulePTIDtls = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson>();

                // Outer pass: each row with an empty column 9 starts a new detail entry, and rows
                // already marked by an earlier entry are skipped.
                for (i = 0; i <= sprPTI_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    // Read once per outer row and reused as the match key by every category scan
                    // below.
                    StrBPAN = Strings.Trim(sprPTI_Sheet1.Cells[i, 2].Text);
                    BSlNo = Conversions.ToString(sprPTI_Sheet1.Cells[i, 0].Value);
                    BDocSlNo = sprPTI_Sheet1.Cells[i, 1].Text;

                    // A row reaching here unmarked becomes the first row of a new entry, even when
                    // its own column 3 holds no recognised category. The entry is still added,
                    // with every category zeroed unless later rows with the same key supply
                    // values.
                    if (sprPTI_Sheet1.Cells[i, 9].Text == "")
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson SchedulePTIDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson();
                        // Column 0's value goes into InvstmntCvrdUs115UA115UB. Column 1 goes into
                        // BusinessName as a long, and Conversions.ToLong throws when the trimmed
                        // column 1 text is not numeric, including when it is empty.
                        SchedulePTIDtls.InvstmntCvrdUs115UA115UB = Conversions.ToString(sprPTI_Sheet1.Cells[i, 0].Value);
                        SchedulePTIDtls.BusinessName = Conversions.ToLong(sprPTI_Sheet1.Cells[i, 1].Text.Trim());
                        SchedulePTIDtls.BusinessPAN = sprPTI_Sheet1.Cells[i, 2].Text;

                        // House-property scan: takes the first row from i downward whose key
                        // matches and whose column 3 is exactly "House Property".
                        AlreadyExist = 0;
                        SchedulePTIDtls.IncFromHP = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // Scans start at i, not 0, because rows above i have already been
                            // visited by the outer loop. The AlreadyExist test makes later rows
                            // with the same key and category fall through untouched.
                            if (AlreadyExist == 0 && (Operators.ConditionalCompareObjectEqual(BSlNo, sprPTI_Sheet1.Cells[j, 0].Value, false) && (Operators.CompareString(BDocSlNo, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0) && (Operators.CompareString(StrBPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0) && (Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "House Property", false) == 0)))
                            {
                                // Marking the row as consumed keeps the outer loop from turning it
                                // into a second entry. A second row with the same key and category
                                // is not marked here, so the outer loop later starts a separate
                                // entry from it.
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                AlreadyExist = 1;
                                // House-property amounts are copied after rounding and are not
                                // added to any running sum.
                                SchedulePTIDtls.IncFromHP.AmountOfInc = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value)));
                                SchedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value)));
                                SchedulePTIDtls.IncFromHP.NetIncomeLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value)));
                                SchedulePTIDtls.IncFromHP.TDSAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value)));
                            }
                        }
                        // When no row matched, the four house-property amounts are set to 0
                        // explicitly.
                        if (AlreadyExist == 0)
                        {
                            SchedulePTIDtls.IncFromHP.AmountOfInc = 0;
                            SchedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund = 0;
                            SchedulePTIDtls.IncFromHP.NetIncomeLoss = 0;
                            SchedulePTIDtls.IncFromHP.TDSAmount = 0;

                        }

                        // Short-term group: STCG_Sec111A and STCG_Others are each taken from their
                        // first matching row, and their raw values are summed into ShortTermCG.
                        SchedulePTIDtls.CapitalGainsPTI = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.CapitalGainsPTIJson();
                        STCG_Sec111A_AmtOfInc = 0;
                        STCG_Sec111A_CurrYrLossShareByInvstFund = 0;
                        STCG_Sec111A_NetIncomeLoss = 0;
                        STCG_Sec111A_TDSAmount = 0;
                        AlreadyExist = 0;

                        SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // Matches on column 3 are exact and case-sensitive, so "stcg_sec111a"
                            // or a trailing space would leave this category at zero.
                            if (AlreadyExist == 0 && (Operators.ConditionalCompareObjectEqual(BSlNo, sprPTI_Sheet1.Cells[j, 0].Value, false) && (Operators.CompareString(BDocSlNo, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0) && (Operators.CompareString(StrBPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0) && (Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "STCG_Sec111A", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                AlreadyExist = 1;
                                SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value)));

                                // The unrounded values are summed so the subtotal is rounded only
                                // once. For example, rows of 10.4 under STCG_Sec111A and 10.4
                                // under STCG_Others give 10 and 10 individually, but ShortTermCG
                                // gets 21 (20.8 rounded).
                                STCG_Sec111A_AmtOfInc += Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                STCG_Sec111A_CurrYrLossShareByInvstFund += Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                STCG_Sec111A_NetIncomeLoss += Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                STCG_Sec111A_TDSAmount += Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        if (AlreadyExist == 0)
                        {
                            SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc = 0;
                            SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund = 0;
                            SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss = 0;
                            SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount = 0;
                        }

                        AlreadyExist = 0;
                        // Same scan for "STCG_Others". Its values keep adding to the same running
                        // sums, which are not reset after the STCG_Sec111A scan.
                        SchedulePTIDtls.CapitalGainsPTI.STCG_Others = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            if (AlreadyExist == 0 && (Operators.ConditionalCompareObjectEqual(BSlNo, sprPTI_Sheet1.Cells[j, 0].Value, false) && (Operators.CompareString(BDocSlNo, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0) && (Operators.CompareString(StrBPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0) && (Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "STCG_Others", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                AlreadyExist = 1;
                                SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value)));

                                STCG_Sec111A_AmtOfInc += Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                STCG_Sec111A_CurrYrLossShareByInvstFund += Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                STCG_Sec111A_NetIncomeLoss += Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                STCG_Sec111A_TDSAmount += Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        if (AlreadyExist == 0)
                        {
                            SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc = 0;
                            SchedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund = 0;
                            SchedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss = 0;
                            SchedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount = 0;
                        }

                        // ShortTermCG is built only from the two short-term scans, because the
                        // sums were zeroed at the start of this group. If neither category
                        // matched, it holds zeros.
                        SchedulePTIDtls.CapitalGainsPTI.ShortTermCG = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtls.CapitalGainsPTI.ShortTermCG.AmountOfInc = Convert.ToInt64(Math.Round(STCG_Sec111A_AmtOfInc));
                        SchedulePTIDtls.CapitalGainsPTI.ShortTermCG.CurrYrLossShareByInvstFund = Convert.ToInt64(Math.Round(STCG_Sec111A_CurrYrLossShareByInvstFund));
                        SchedulePTIDtls.CapitalGainsPTI.ShortTermCG.NetIncomeLoss = Convert.ToInt64(Math.Round(STCG_Sec111A_NetIncomeLoss));
                        SchedulePTIDtls.CapitalGainsPTI.ShortTermCG.TDSAmount = Convert.ToInt64(Math.Round(STCG_Sec111A_TDSAmount));

                        // Zeroed so the long-term subtotal does not carry short-term amounts.
                        STCG_Sec111A_AmtOfInc = 0;
                        STCG_Sec111A_CurrYrLossShareByInvstFund = 0;
                        STCG_Sec111A_NetIncomeLoss = 0;
                        STCG_Sec111A_TDSAmount = 0;
                        AlreadyExist = 0;

                        // Long-term group: LTCG_Sec112A and LTCG_Others feed LongTermCG the same
                        // way the short-term pair fed ShortTermCG.
                        SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            if (AlreadyExist == 0 && (Operators.ConditionalCompareObjectEqual(BSlNo, sprPTI_Sheet1.Cells[j, 0].Value, false) && (Operators.CompareString(BDocSlNo, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0) && (Operators.CompareString(StrBPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0) && (Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "LTCG_Sec112A", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                AlreadyExist = 1;
                                SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value)));

                                STCG_Sec111A_AmtOfInc += Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                STCG_Sec111A_CurrYrLossShareByInvstFund += Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                STCG_Sec111A_NetIncomeLoss += Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                STCG_Sec111A_TDSAmount += Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        if (AlreadyExist == 0)
                        {
                            SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc = 0;
                            SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund = 0;
                            SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss = 0;
                            SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount = 0;
                        }

                        AlreadyExist = 0;
                        SchedulePTIDtls.CapitalGainsPTI.LTCG_Others = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // "LTCG_Others" is matched as a whole string, so it never picks up
                            // rows labelled "Others" or "STCG_Others".
                            if (AlreadyExist == 0 && (Operators.ConditionalCompareObjectEqual(BSlNo, sprPTI_Sheet1.Cells[j, 0].Value, false) && (Operators.CompareString(BDocSlNo, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0) && (Operators.CompareString(StrBPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0) && (Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "LTCG_Others", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                AlreadyExist = 1;
                                SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value)));
                                SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value)));

                                STCG_Sec111A_AmtOfInc += Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                STCG_Sec111A_CurrYrLossShareByInvstFund += Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                STCG_Sec111A_NetIncomeLoss += Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                STCG_Sec111A_TDSAmount += Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        if (AlreadyExist == 0)
                        {
                            SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc = 0;
                            SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund = 0;
                            SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss = 0;
                            SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount = 0;
                        }

                        // LongTermCG takes the rounded sums of the two long-term scans only. For
                        // example, 100.6 and 49.6 give parts of 101 and 50, but a total of 150
                        // (150.2 rounded).
                        SchedulePTIDtls.CapitalGainsPTI.LongTermCG = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeJson();
                        SchedulePTIDtls.CapitalGainsPTI.LongTermCG.AmountOfInc = Convert.ToInt64(Math.Round(STCG_Sec111A_AmtOfInc));
                        SchedulePTIDtls.CapitalGainsPTI.LongTermCG.CurrYrLossShareByInvstFund = Convert.ToInt64(Math.Round(STCG_Sec111A_CurrYrLossShareByInvstFund));
                        SchedulePTIDtls.CapitalGainsPTI.LongTermCG.NetIncomeLoss = Convert.ToInt64(Math.Round(STCG_Sec111A_NetIncomeLoss));
                        SchedulePTIDtls.CapitalGainsPTI.LongTermCG.TDSAmount = Convert.ToInt64(Math.Round(STCG_Sec111A_TDSAmount));

                        // Exemption claims differ from the other categories: AlreadyExist is never
                        // set inside this scan, so every matching "SectionBIncomeExmptDetails" row
                        // from i downward is marked and added to the list, not just the first.
                        SchedulePTIDtls.IncClmdPTI = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson();
                        SchedulePTIDtls.IncClmdPTI.IncClmdExmptDtls = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson>();
                        STCG_Sec111A_AmtOfInc = 0;
                        STCG_Sec111A_CurrYrLossShareByInvstFund = 0;
                        STCG_Sec111A_NetIncomeLoss = 0;
                        STCG_Sec111A_TDSAmount = 0;
                        AlreadyExist = 0;
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson IncClmdExmptDtls;

                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            // Because AlreadyExist stays 0 here, the scan keeps going after a
                            // match and also picks up later rows with the same key and this label.
                            if (AlreadyExist == 0 && (Operators.ConditionalCompareObjectEqual(BSlNo, sprPTI_Sheet1.Cells[j, 0].Value, false) && (Operators.CompareString(BDocSlNo, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0) && (Operators.CompareString(StrBPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0) && (Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "SectionBIncomeExmptDetails", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                IncClmdExmptDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson();
                                // Column 4 supplies the section code. SecBCIncExmptDtl receives
                                // only the amount, net income or loss and TDS, from columns 5, 7
                                // and 8.
                                IncClmdExmptDtls.SectionCode = sprPTI_Sheet1.Cells[j, 4].Text;
                                IncClmdExmptDtls.SecBCIncExmptDtl = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson.SecBCIncExmptDtlJson();
                                // Each exemption item is a fresh object, so two matching rows give
                                // two list items even when they share a section code.
                                IncClmdExmptDtls.SecBCIncExmptDtl.AmountOfInc = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value)));
                                IncClmdExmptDtls.SecBCIncExmptDtl.NetIncomeLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value)));
                                IncClmdExmptDtls.SecBCIncExmptDtl.TDSAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value)));

                                // Column 6 is summed as well, but the TotalSec23FBB total below
                                // never reads that sum.
                                STCG_Sec111A_AmtOfInc += Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                STCG_Sec111A_CurrYrLossShareByInvstFund += Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                STCG_Sec111A_NetIncomeLoss += Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                STCG_Sec111A_TDSAmount += Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);

                                SchedulePTIDtls.IncClmdPTI.IncClmdExmptDtls.Add(IncClmdExmptDtls);
                            }
                        }
                        // TotalSec23FBB totals the amount, net and TDS of all exemption items for
                        // this entry. With no matching rows the list stays empty and the totals
                        // are 0.
                        SchedulePTIDtls.IncClmdPTI.TotalSec23FBB = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.TotalSec23FBBJson();
                        SchedulePTIDtls.IncClmdPTI.TotalSec23FBB.AmountOfInc = Convert.ToInt64(Math.Round(STCG_Sec111A_AmtOfInc));
                        SchedulePTIDtls.IncClmdPTI.TotalSec23FBB.NetIncomeLoss = Convert.ToInt64(Math.Round(STCG_Sec111A_NetIncomeLoss));
                        SchedulePTIDtls.IncClmdPTI.TotalSec23FBB.TDSAmount = Convert.ToInt64(Math.Round(STCG_Sec111A_TDSAmount));

                        // Reset so the other-sources total starts from zero and does not include
                        // exemption amounts.
                        STCG_Sec111A_AmtOfInc = 0;
                        STCG_Sec111A_CurrYrLossShareByInvstFund = 0;
                        STCG_Sec111A_NetIncomeLoss = 0;
                        STCG_Sec111A_TDSAmount = 0;
                        AlreadyExist = 0;

                        // Dividend scan: only columns 5, 7 and 8 are stored on OS_Dividend, while
                        // all four columns still feed the running sums.
                        SchedulePTIDtls.OS_Dividend = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            if (AlreadyExist == 0 && (Operators.ConditionalCompareObjectEqual(BSlNo, sprPTI_Sheet1.Cells[j, 0].Value, false) && (Operators.CompareString(BDocSlNo, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0) && (Operators.CompareString(StrBPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0) && (Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "Dividend", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                AlreadyExist = 1;
                                SchedulePTIDtls.OS_Dividend.AmountOfInc = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value)));
                                SchedulePTIDtls.OS_Dividend.NetIncomeLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value)));
                                SchedulePTIDtls.OS_Dividend.TDSAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value)));

                                STCG_Sec111A_AmtOfInc += Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                STCG_Sec111A_CurrYrLossShareByInvstFund += Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                STCG_Sec111A_NetIncomeLoss += Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                STCG_Sec111A_TDSAmount += Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        // When no Dividend row matched, its three amounts are set to 0 explicitly.
                        if (AlreadyExist == 0)
                        {
                            SchedulePTIDtls.OS_Dividend.AmountOfInc = 0;
                            SchedulePTIDtls.OS_Dividend.NetIncomeLoss = 0;
                            SchedulePTIDtls.OS_Dividend.TDSAmount = 0;
                        }

                        AlreadyExist = 0;
                        // "Others" matches only that exact column 3 text, kept apart from
                        // "STCG_Others" and "LTCG_Others" because the comparison covers the whole
                        // string.
                        SchedulePTIDtls.OS_Others = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        for (j = i; j <= sprPTI_Sheet1.NonEmptyRowCount - 1; j++)
                        {
                            if (AlreadyExist == 0 && (Operators.ConditionalCompareObjectEqual(BSlNo, sprPTI_Sheet1.Cells[j, 0].Value, false) && (Operators.CompareString(BDocSlNo, sprPTI_Sheet1.Cells[j, 1].Text, false) == 0) && (Operators.CompareString(StrBPAN, sprPTI_Sheet1.Cells[j, 2].Text, false) == 0) && (Operators.CompareString(sprPTI_Sheet1.Cells[j, 3].Text, "Others", false) == 0)))
                            {
                                sprPTI_Sheet1.Cells[j, 9].Text = "a";
                                AlreadyExist = 1;
                                SchedulePTIDtls.OS_Others.AmountOfInc = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value)));
                                SchedulePTIDtls.OS_Others.NetIncomeLoss = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value)));
                                SchedulePTIDtls.OS_Others.TDSAmount = Convert.ToInt64(Math.Round(Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value)));

                                // Dividend and Others amounts add into the running sums zeroed
                                // above, giving the other-sources total.
                                STCG_Sec111A_AmtOfInc += Conversion.Val(sprPTI_Sheet1.Cells[j, 5].Value);
                                STCG_Sec111A_CurrYrLossShareByInvstFund += Conversion.Val(sprPTI_Sheet1.Cells[j, 6].Value);
                                STCG_Sec111A_NetIncomeLoss += Conversion.Val(sprPTI_Sheet1.Cells[j, 7].Value);
                                STCG_Sec111A_TDSAmount += Conversion.Val(sprPTI_Sheet1.Cells[j, 8].Value);
                            }
                        }
                        if (AlreadyExist == 0)
                        {
                            SchedulePTIDtls.OS_Others.AmountOfInc = 0;
                            SchedulePTIDtls.OS_Others.NetIncomeLoss = 0;
                            SchedulePTIDtls.OS_Others.TDSAmount = 0;
                        }

                        // IncOthSrc is the rounded sum of the Dividend and Others rows picked for
                        // this entry. For example, 5.5 and 4.5 store as 6 and 4 individually
                        // (rounded to even) and give a total of 10.
                        SchedulePTIDtls.IncOthSrc = new BriteRex.API21.ITR7_25MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.SchedulePTITypeOS23FBBJson();
                        SchedulePTIDtls.IncOthSrc.AmountOfInc = Convert.ToInt64(Math.Round(STCG_Sec111A_AmtOfInc));
                        SchedulePTIDtls.IncOthSrc.NetIncomeLoss = Convert.ToInt64(Math.Round(STCG_Sec111A_NetIncomeLoss));
                        SchedulePTIDtls.IncOthSrc.TDSAmount = Convert.ToInt64(Math.Round(STCG_Sec111A_TDSAmount));
                        // The entry is added only after all categories are filled, so entries keep
                        // the order of their first rows in the grid.
                        ITR7.SchedulePTI.SchedulePTIDtls.Add(SchedulePTIDtls);

                    }
                }
            }

            // Clearing column 9 for every row removes the consumed markers so a later call sees
            // all rows again. This loop is reached only when the method runs to completion, so if
            // an exception ends it earlier, the "a" markers remain.
            for (i = 0; i <= sprPTI_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPTI_Sheet1.Cells[i, 9].Text = "";
            }

        }
        #endregion
    }

}
