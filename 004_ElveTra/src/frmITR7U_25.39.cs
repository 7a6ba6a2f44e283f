/*
 * Builds the Schedule BP business-income section of the ITR7 object from the form's grids and
 * tables. Most amounts are read row by row from column 4 of sprSchBP_Sheet1. Head-wise income
 * credited, exempt income and expenses debited come from the rows of three DataTables, matched on
 * the label in Col1, with the amount in Col2. The current-year loss set-off figures come from
 * fixed cells of sprBPSetOff_Sheet1. The whole CorpScheduleBP branch is recreated on each call, so
 * values from an earlier run never carry over.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
using ITR7Json = BriteRex.API21.ITR7U_25MainJson.ITR7Json;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Takes ITR7 by ref and replaces ITR7.CorpScheduleBP with a freshly built tree. Nothing is
        /// returned, and only that branch of the caller's object changes. Each numeric cell goes
        /// through Conversion.Val, which reads the leading number of the cell's text: "12abc" gives
        /// 12, and text that does not start with a number gives 0. So a blank or non-numeric cell
        /// becomes 0 and does not raise an error. The value is then turned into a long.
        /// </summary>
        private void GenerateScheduleBP(ref ITR7Json ITR7)
        {
            // Column index 4 of sprSchBP_Sheet1 holds every Schedule BP amount read below. The row
            // index alone picks which JSON field a cell feeds, so inserting or moving a grid row
            // shifts every later mapping.
            int colA = 4;
            ITR7.CorpScheduleBP = new ITR7Json.CorpScheduleBPJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson();
            // This group of fields goes through a double-to-string-to-long round trip. The later
            // fields use Math.Round on the double directly. Either way the field receives a whole
            // number.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[2, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[3, colA].Value)));
            // Creates the head-wise container before the loop so the branches below can assign
            // into it. Heads with no matching row keep whatever the new object starts with.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.SchBpHeadsIncTypeJson();
            if (dtBP_IncCredited.Rows.Count > 0)
            {
                // The loop counter is the form's field i, not a local. After the loop it holds the
                // row count of dtBP_IncCredited, and any other code using i during this call would
                // see it change.
                this.i = 0;
                int loopTo = dtBP_IncCredited.Rows.Count - 1;
                for (this.i = 0; i <= loopTo; i++)
                {
                    string colAA = dtBP_IncCredited.Rows[i]["Col1"].ToString();
                    // CompareString with false is a binary, case-sensitive comparison against the
                    // exact label. "house property" or a label with extra spaces matches no
                    // branch, and that row is silently skipped. If two rows carry the same label,
                    // the later row's amount overwrites the earlier one.
                    if (Operators.CompareString(colAA, "House Property", false) == 0)
                    {
                        // Math.Round uses round-half-to-even on the Val result. For example,
                        // 1234.5 becomes 1234 and 1235.5 becomes 1236, before the cast to long.
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(colAA, "Capital Gains", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(colAA, "Other Sources", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(colAA, "Dividend", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(colAA, "OtherThan Dividend", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(colAA, "US 115BBH net of  Cost of Acquisition", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                }
            }
            else
            {
                // With an empty table, each head listed here is set to 0 explicitly.
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = 0L;
            }

            // Grid row 4 is skipped: the previous read is row 3. Row 5 feeds this field, and rows
            // 7 onward feed the IncCredPL block, so each grid row stays tied to one field.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[5, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[7, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[8, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson();
            // Sets the dividend label before the loop, so it is present even when dtBP_Exempt has
            // no rows. In that case no dividend amount is assigned here.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
            if (dtBP_Exempt.Rows.Count > 0)
            {
                int loopTo1 = dtBP_Exempt.Rows.Count - 1;
                for (int j = 0; j <= loopTo1; j++)
                {
                    // Contains is a case-sensitive substring test. Any row whose label includes
                    // "Dividend" anywhere is treated as the dividend entry. With several such
                    // rows, the last one's amount wins.
                    if (dtBP_Exempt.Rows[j]["Col1"].ToString().Contains("Dividend"))
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt = (long)Math.Round(Conversion.Val(dtBP_Exempt.Rows[j]["Col2"].ToString()));
                    }
                    else
                    {
                        // The list is created on the first non-dividend row. When every row is a
                        // dividend row, or the table is empty, OtherExmptIncDtls stays null rather
                        // than becoming an empty list.
                        if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls == null)
                        {
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls = new List<ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon>();
                        }
                        var OtherDtl = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon();
                        // Trims the label before storing it, so surrounding spaces from the table
                        // do not reach the output name. Each non-dividend row becomes its own list
                        // entry, in table order, and duplicates are kept.
                        OtherDtl.OperatingRevenueName = Strings.Trim(dtBP_Exempt.Rows[j]["Col1"].ToString());
                        OtherDtl.OperatingRevenueAmt = (long)Math.Round(Conversion.Val(dtBP_Exempt.Rows[j]["Col2"].ToString()));
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls.Add(OtherDtl);
                    }
                }
            }

            // These totals come straight from grid rows 9 and 10. They are not recomputed from
            // dtBP_Exempt, so the grid and the table can disagree without any check here.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[9, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[10, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.SchBpHeadsIncTypeExpenseJson();
            // Follows the same label-matching scheme as the income-credited loop, using
            // dtBP_Expendebited. The form field i is again used as the counter, so it ends at this
            // table's row count.
            if (dtBP_Expendebited.Rows.Count > 0)
            {
                this.i = 0;
                int loopTo2 = dtBP_Expendebited.Rows.Count - 1;
                for (this.i = 0; i <= loopTo2; i++)
                {
                    string colAA = dtBP_Expendebited.Rows[i]["Col1"].ToString();
                    if (Operators.CompareString(colAA, "House Property", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(colAA, "Capital Gains", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(colAA, "Other Sources", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(colAA, "US 115BBH other than Cost of Acquisition", false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                    }
                }
            }
            else
            {
                // With no expense rows, three heads are zeroed explicitly.
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = 0L;
            }

            // Reads resume at grid row 13, so row 12 is not copied. TotExpDebPL is taken from the
            // grid as entered, not summed from the expense table.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, colA].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[14, colA].Value)));
            // From here on, Math.Round converts the Val double directly. Half values round to
            // even, so 2.5 becomes 2 and 3.5 becomes 4.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[15, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32 = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.DepreciationAllowITAct32Json();
            // The (1)(ii) field reads row 17 and the (1)(i) field reads row 18. The order follows
            // the grid rows, not the field names, and row 16 is not read.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[17, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[18, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[19, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[20, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36 = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[21, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37 = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[22, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40 = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[23, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[24, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[25, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[26, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41 = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[27, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[28, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[29, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[30, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[31, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[32, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[33, colA].Value));
            // Row 34 is not read: the deduction reads jump from row 33 to row 35.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[35, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[36, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[37, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[38, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[39, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[40, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[41, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[42, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.DeemedProfitBusUsJson();
            // Rows 43 to 45 are not read; the deemed-profit block starts at row 46.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[46, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[47, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[48, colA].Value));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[49, colA].Value));
            // The speculative-business block is read from rows 51 to 54, after skipping row 50.
            ITR7.CorpScheduleBP.SpecBusinessInc = new ITR7Json.CorpScheduleBPJson.SpecBusinessIncJson();
            ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[51, colA].Value));
            ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[52, colA].Value));
            ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[53, colA].Value));
            ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[54, colA].Value));
            // The specified-business block is read from rows 56 to 61, after skipping row 55.
            ITR7.CorpScheduleBP.IncSpecifiedBusiness = new ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson();
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[56, colA].Value));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[57, colA].Value));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[58, colA].Value));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[59, colA].Value));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[60, colA].Value));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[61, colA].Value));
            // Tests the displayed Text of row 62, not its Value, using a binary comparison with
            // the empty string. Any visible text, even a single space, creates the list.
            if (Operators.CompareString(sprSchBP_Sheet1.Cells[62, colA].Text, "", false) != 0)
            {
                // The list holds exactly one entry, and only when row 62 has text. Otherwise
                // DedUs35ADSubSec5Dtls is left unassigned on the new IncSpecifiedBusiness object.
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls = new List<ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson>();
                var DedUs35ADSubSec5Dtls = new ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson();
                // This value is stored as the cell's content converted to a string, not passed
                // through Val. Non-numeric text is kept as typed.
                DedUs35ADSubSec5Dtls.DedUs35ADSubSec5 = Conversions.ToString(sprSchBP_Sheet1.Cells[62, colA].Value);
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls.Add(DedUs35ADSubSec5Dtls);
            }

            // Row 63 is the last Schedule BP row read from sprSchBP_Sheet1.
            ITR7.CorpScheduleBP.IncChrgUnHdProftGain = (long)Math.Round(Conversion.Val(sprSchBP_Sheet1.Cells[63, colA].Value));
            // The set-off block reads a second grid, sprBPSetOff_Sheet1, addressed by row and
            // column pairs rather than the fixed column 4.
            ITR7.CorpScheduleBP.BusSetoffCurrYr = new ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon();
            // Row 3 only supplies a set-off amount, from column 3, with no income or after-set-off
            // column.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[3, 3].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc = new ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon.SpeculativeIncJSon();
            // Row 4 supplies three figures: column 2 for IncOfCurYrUnderThatHead, column 3 for
            // BusLossSetoff, and column 4 for IncOfCurYrAfterSetOff. The after-set-off value is
            // read as entered and not derived from the other two. For example, cells of 500 and
            // 200 with 250 in column 4 are copied as 500, 200 and 250.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 2].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 3].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc = new ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon.SpecifiedIncJSon();
            // Row 5 follows the same three-column layout for the specified-income entry.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 2].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 3].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value));
            // The totals come from column 3 of rows 6 and 7. They are not recomputed from the rows
            // above, so any sum checks must happen where the grid is filled.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[6, 3].Value));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus = (long)Math.Round(Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 3].Value));
        }
    }
}
