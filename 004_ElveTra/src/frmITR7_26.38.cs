/*
 * Fills the corporate business-and-profession schedule of an ITR7 return object from what the form
 * currently shows. GenerateScheduleBP reads the following sources and copies each value into a
 * freshly created CorpScheduleBP tree: fixed cells in column 4 of sprSchBP_Sheet1, three
 * label/amount DataTables (dtBP_IncCredited, dtBP_Exempt, dtBP_Expendebited) and fixed cells of
 * sprBPSetOff_Sheet1. Every amount passes through Conversion.Val, so text is parsed only up to its
 * first non-numeric character, and an empty or non-numeric cell becomes 0. Each amount is then
 * turned into a whole number. The grids and tables must already hold their final figures, because
 * nothing is summed or cross-checked here.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Builds ITR7.CorpScheduleBP from scratch on each call, so earlier contents, including
        /// list entries, are discarded rather than merged. Only members of ITR7 are assigned; ITR7
        /// itself is never replaced. The mapping is positional: each field is tied to a fixed row
        /// index of the grid, so inserting or moving a grid row shifts every later value into the
        /// wrong field.
        /// </summary>
        private void GenerateScheduleBP(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            // Every read from the main grid uses column index 4. The set-off grid near the end
            // uses its own column indices 2 to 4 instead.
            int R = 4;
            // Parent objects are created before any child is assigned, because every later line
            // writes through these paths.
            ITR7.CorpScheduleBP = new();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec = new();
            // A
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[1, R].Value)));
            // These early fields go through ToString and then ToLong rather than Math.Round. Val
            // yields a double, for example "1500.75" gives 1500.75, which is rendered as text and
            // parsed back to a Long by the VB conversion rules, ending as a whole number.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[2, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[3, R].Value)));
            // The breakdown of income from other heads comes from dtBP_IncCredited; grid row 4 is
            // not read.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls = new();
            if (dtBP_IncCredited.Rows.Count > 0)
            {
                int loopTo = dtBP_IncCredited.Rows.Count - 1;
                // i is not declared in this method, so the loop counter is a member of the form
                // and keeps its final value, Count, after the loop ends.
                i = 0;
                bool loopTo1 = i <= loopTo;
                // The step direction is fixed when the loop starts. Inside this branch loopTo is
                // at least 0, so loopTo1 is true and i runs upward by 1 from 0 to Count - 1. For 3
                // rows, loopTo is 2 and i takes 0, 1 and 2.
                for (i = 0,loopTo1 = i <= loopTo; loopTo1 ? i <= loopTo : i >= loopTo; i += (loopTo1 ? 1 : -1))
                {
                    // Col1 must match a case label exactly, including case and spacing; rows with
                    // any other label are ignored. If the same label occurs twice, the later row's
                    // amount overwrites the earlier one.
                    switch (dtBP_IncCredited.Rows[i]["Col1"].ToString() ?? "")
                    {
                        case "House Property":
                            {
                                // Col2 is parsed by Val and rounded with Math.Round's default
                                // to-even rule, so "2500.5" becomes 2500 and "2501.5" becomes
                                // 2502.
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                                break;
                            }

                        case "Capital Gains":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                                break;
                            }

                        case "Other Sources":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                                break;
                            }

                        case "Dividend":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                                break;
                            }

                        case "OtherThan Dividend":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                                break;
                            }

                        // This label has two spaces between "of" and "Cost", and a table row must
                        // carry the same text to be matched.
                        case "US 115BBH net of  Cost of Acquisition":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                                break;
                            }
                    }
                }
            }
            else
            {
                // With an empty table, the five heads listed here are set to 0 explicitly.
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = 0L;
            }

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[5, R].Value)));
            // Grid row 6 is not read; rows 7 and 8 supply the share-of-income fields.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL = new();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[7, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[8, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl = new();
            // The dividend name is set before the loop, so it is present even when dtBP_Exempt is
            // empty or has no dividend row.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
            if (dtBP_Exempt.Rows.Count > 0)
            {
                // Walks every exempt-income row in table order, from 0 to Count - 1.
                for (int AA = 0, loopTo2 = dtBP_Exempt.Rows.Count - 1; AA <= loopTo2; AA++)
                {
                    // Contains is a case-sensitive substring test, so any label holding "Dividend"
                    // anywhere counts. With several such rows, the last row's amount is kept.
                    if (dtBP_Exempt.Rows[AA]["Col1"].ToString().Contains("Dividend"))
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_Exempt.Rows[AA]["Col2"].ToString())));
                    }
                    else
                    {
                        // The list is created only when the first non-dividend row appears. It
                        // stays unassigned when every row is a dividend or the table is empty.
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls ??= new();
                        BriteRex.API21.ITR7_26MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon OtherExmptIncDtlsJSon = new();
                        // Each non-dividend row becomes its own list entry, in table order, with
                        // its label trimmed of surrounding spaces. Repeated labels are appended,
                        // not merged.
                        OtherExmptIncDtlsJSon.OperatingRevenueName = Strings.Trim(dtBP_Exempt.Rows[AA]["Col1"].ToString());
                        OtherExmptIncDtlsJSon.OperatingRevenueAmt = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_Exempt.Rows[AA]["Col2"].ToString())));
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls.Add(OtherExmptIncDtlsJSon);
                    }
                }
            }

            // These totals are read from the grid rather than summed from dtBP_Exempt, so they are
            // not reconciled with the entries built above.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[9, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[10, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[11, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc = new();
            // Expenses debited to other heads use the same exact-label matching as the income
            // table above, with four recognised labels; grid row 12 is not read.
            if (dtBP_Expendebited.Rows.Count > 0)
            {
                int loopTo3 = dtBP_Expendebited.Rows.Count - 1;
                i = 0;
                bool loopTo4 = i <= loopTo3;
                // This is the same fixed upward loop as above, and i again ends at Count.
                for (i = 0,loopTo4 = i <= loopTo3; loopTo4 ? i <= loopTo3 : i >= loopTo3; i += (loopTo4 ? 1 : -1))
                {
                    switch (dtBP_Expendebited.Rows[i]["Col1"].ToString() ?? "")
                    {
                        case "House Property":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString())));
                                break;
                            }

                        case "Capital Gains":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString())));
                                break;
                            }

                        case "Other Sources":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString())));
                                break;
                            }

                        // This expense label reads "other than", not "net of" as in the income
                        // table, so each table must use its own wording.
                        case "US 115BBH other than Cost of Acquisition":
                            {
                                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH = Convert.ToInt64( Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString())));
                                break;
                            }
                    }
                }
            }
            else
            {
                // With an empty table, these three heads are set to 0 explicitly.
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = 0L;
            }

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[13, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus = Conversions.ToLong( Conversions.ToString( Conversion.Val(sprSchBP_Sheet1.Cells[14, R].Value)));
            // From here on, amounts use Convert.ToInt64(Math.Round(...)). Midpoints round to even,
            // and Convert.ToInt64 throws OverflowException when the rounded value falls outside
            // the Long range.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[15, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32 = new();
            // Row 16 is skipped. Rows 17 and 18 hold the two depreciation allowances, and row 19
            // holds their total as shown in the grid.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[17, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[18, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[19, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[20, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36 = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[21, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37 = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[22, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40 = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[23, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[24, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[25, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[26, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41 = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[27, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[28, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[29, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[30, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[31, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[32, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[33, R].Value)));
            // Row 34 is skipped, and the mapping resumes at row 35.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[35, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[36, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[37, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[38, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[39, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[40, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[41, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[42, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs = new();
            // Rows 43 to 45 are not read; deemed profit comes from rows 46 and 47.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[46, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[47, R].Value)));
            // Rows 48 and 49 give the net results after adjustments, copied as shown rather than
            // derived from the fields above.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[48, R].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[49, R].Value)));
            ITR7.CorpScheduleBP.SpecBusinessInc = new();
            // Row 50 is skipped; rows 51 to 54 feed the speculative-business block.
            ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[51, R].Value)));
            ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[52, R].Value)));
            ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[53, R].Value)));
            ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[54, R].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness = new();
            // Row 55 is skipped; rows 56 to 61 feed the specified-business block.
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[56, R].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[57, R].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[58, R].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[59, R].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[60, R].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[61, R].Value)));
            // CompareString with false does a binary comparison against the empty string, so the
            // detail list is built only when row 62 shows some text. Otherwise
            // DedUs35ADSubSec5Dtls is not assigned.
            if (Operators.CompareString(sprSchBP_Sheet1.Cells[62, R].Text, "", false) != 0)
            {
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls = new();
                BriteRex.API21.ITR7_26MainJson.ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson DedUs35ADSubSec5DtlsJson = new();
                // The test above uses the cell's displayed Text, but the stored string comes from
                // its Value, unparsed. The list always ends up with exactly one entry.
                DedUs35ADSubSec5DtlsJson.DedUs35ADSubSec5 = Conversions.ToString(sprSchBP_Sheet1.Cells[62, R].Value);
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls.Add(DedUs35ADSubSec5DtlsJson);
            }

            // Row 63 supplies the income chargeable under this head.
            ITR7.CorpScheduleBP.IncChrgUnHdProftGain = Convert.ToInt64( Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[63, R].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr = new();
            // The set-off block reads a different grid, sprBPSetOff_Sheet1, by fixed (row, column)
            // pairs, starting with the loss figure in row 3, column 3.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc = new();
            // Rows 4 and 5 share one layout. Column 2 is the income under the head, column 3 is
            // the loss set off against it, and column 4 is the income left after set-off. The
            // values are copied as shown, not computed.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 2].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 3].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc = new();
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 2].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 3].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value)));
            // Rows 6 and 7 give the total loss set off and the loss still remaining, both from
            // column 3.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[6, 3].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus = Convert.ToInt64( Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value)));
        }
    }
}
