/*
 * Copies the Schedule BP section of a deserialized ITR-5 JSON return into this form. A long run of
 * assignments fills column 5 of the sprSchBP grid, a text box takes the net business income, and
 * the sprBPSetOff grid takes the current-year set-off figures. Dividend splits and exempt-income
 * entries have no fixed grid row, so they are appended as DataRows to dtBP_IncCredited and
 * dtBP_Exempt. Each of those rows is stamped with TPITRMod1's assessee number and AY and takes a
 * grid cell's Tag as its Description. The grid rows and those Tags must exist before the call,
 * since the code only writes cells and reads Tags.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITRJson = BriteRex.API21.ITR5U_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_25
    {
        /// <summary>
        /// Fills Schedule BP from ITR5 in one pass and returns nothing. ITR5 is taken by ref but
        /// never reassigned, so the caller's reference is unchanged. Every nested section reached
        /// below, from CorpScheduleBP down to BusSetoffCurrYr and its sub-parts, is dereferenced
        /// without a null check. A null section therefore throws NullReferenceException, and cells
        /// after that point stay unfilled while the writes already made remain in place.
        /// </summary>
        private void ImportScheduleBP(ref ITRJson.ITR5Json ITR5)
        {
            // Column index shared by every sprSchBP_Sheet1 figure written in this method. The
            // Description tags are read from other columns, 4 and 3, of the same grid.
            short intCol = 5;

            // Each field goes through GetObjectValue, then Conversion.Val, then back to a string.
            // A numeric value keeps its number, while text is read only up to its first character
            // that cannot belong to a number, so "12abc" gives 12 and "abc" gives 0. The cell
            // therefore receives numeric text rather than the raw JSON value.
            sprSchBP_Sheet1.Cells[1, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL)));
            sprSchBP_Sheet1.Cells[2, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus)));
            sprSchBP_Sheet1.Cells[3, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus)));
            // Rows 4 to 6 take the amounts credited to P&L for other heads. Row 6 also anchors the
            // dividend split below, whose rows borrow the Tag of cell [6, 4] as their Description.
            sprSchBP_Sheet1.Cells[4, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty)));
            sprSchBP_Sheet1.Cells[5, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains)));
            sprSchBP_Sheet1.Cells[6, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources)));

            // Shared row variable reused by every DataRow built below; each block assigns it a
            // fresh NewRow before filling it.
            DataRow dr;
            // The dividend and non-dividend parts of this income have no grid cell, so when
            // present they become rows in dtBP_IncCredited. A null field adds no row, but a zero
            // or empty value still adds one, because only IsNothing is tested. The table is not
            // cleared here, so rows already in it remain and a repeated import appends again.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
            {
                dr = dtBP_IncCredited.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                // Description is the Tag of column 4 on row 6, so that label must be set on the
                // cell before the import runs.
                dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
                dr["Col1"] = "Dividend Income";
                // Col2 takes the field as it stands, without Conversion.Val, so its stored form
                // depends on the column type in dtBP_IncCredited.
                dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                dr["ITRType"] = "ITR-5";
                dtBP_IncCredited.Rows.Add(dr);
            }
            // Same pattern as the dividend row. Both rows share one Description tag, so only the
            // fixed Col1 text tells them apart.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
            {
                dr = dtBP_IncCredited.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
                dr["Col1"] = "Other than Dividend Income";
                dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                dr["ITRType"] = "ITR-5";
                dtBP_IncCredited.Rows.Add(dr);
            }

            // Rows 7 to 9 finish the other-head credits with the 115BBF, 115BBG and 115BBH
            // amounts.
            sprSchBP_Sheet1.Cells[7, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF)));
            sprSchBP_Sheet1.Cells[8, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG)));
            sprSchBP_Sheet1.Cells[9, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH)));
            // Rows 10 to 15 hold the profit or loss included in P&L under the listed sections, in
            // the order 44AD, 44ADA, 44AE, 44B, 44BB and 44BBA.
            sprSchBP_Sheet1.Cells[10, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD)));
            sprSchBP_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA)));
            sprSchBP_Sheet1.Cells[12, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE)));
            sprSchBP_Sheet1.Cells[13, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B)));
            sprSchBP_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB)));
            sprSchBP_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA)));
            // The 44BBC figure goes to row 125, well past this block, and rows 16 and 17 are not
            // written anywhere in this method. The grid must keep that line at row 125 for this
            // mapping to hold.
            sprSchBP_Sheet1.Cells[125, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBC)));
            sprSchBP_Sheet1.Cells[18, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA)));
            // Row 19 is skipped; rows 20 and 21 take FirstSchITActOthr115B and
            // PLUs44sChapXIIGOthrUs115B.
            sprSchBP_Sheet1.Cells[20, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B)));
            sprSchBP_Sheet1.Cells[21, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B)));
            // The ProfitFrmActCvrd total is written to row 28 before its five parts fill rows 23
            // to 27, and row 22 is left alone. The total is copied from the JSON, not summed from
            // those rows.
            sprSchBP_Sheet1.Cells[28, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd)));
            sprSchBP_Sheet1.Cells[23, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7)));
            sprSchBP_Sheet1.Cells[24, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A)));
            sprSchBP_Sheet1.Cells[25, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1)));
            sprSchBP_Sheet1.Cells[26, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A)));
            sprSchBP_Sheet1.Cells[27, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8)));
            // Row 29 is skipped; rows 30 and 31 take share-of-income figures from IncCredPL. The
            // column 3 Tag of row 31 is reused below as the Description of the exempt-income rows.
            sprSchBP_Sheet1.Cells[30, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc)));
            sprSchBP_Sheet1.Cells[31, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc)));

            // Exempt-income details have no fixed grid rows, so they become rows in dtBP_Exempt.
            // The whole block is skipped when OtherExmptIncDtl is null. Inside, the operating
            // dividend entry and the detail list are tested separately, so either can be present
            // without the other.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
            {
                // The operating dividend row is added only when the amount is non-null and parses
                // to more than zero. "2500" gives 2500 and adds a row, while "0", a negative
                // amount or non-numeric text gives 0 or less and adds nothing.
                if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0)
                {
                    dr = dtBP_Exempt.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    // Both exempt-income sources label their rows with the Tag of cell [31, 3], so
                    // every dtBP_Exempt row made here has the same Description.
                    dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 3].Tag);
                    dr["Col1"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                    // Col2 stores the raw amount, not the Val result used in the test above.
                    dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                    dr["ITRType"] = "ITR-5";
                    dtBP_Exempt.Rows.Add(dr);
                }

                // Every item in the list becomes a row, zero amounts included, since no amount
                // test is made here; an empty list adds nothing.
                if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
                {
                    foreach (ITRJson.ITR5Json.CorpScheduleBPJson.IncCredPLJSon.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon item in ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                    {
                        dr = dtBP_Exempt.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 3].Tag);
                        dr["Col1"] = item.OperatingRevenueName;
                        // Here the amount does go through Conversion.Val, so Col2 receives a
                        // double; for example, "1800" becomes 1800.
                        dr["Col2"] = Conversion.Val(item.OperatingRevenueAmt);
                        dr["ITRType"] = "ITR-5";
                        dtBP_Exempt.Rows.Add(dr);
                    }
                }
            }

            // Rows 32 to 34 take other exempt income, total exempt income and the balance of P&L.
            // These totals are copied from the JSON, not computed from the dtBP_Exempt rows just
            // added.
            sprSchBP_Sheet1.Cells[32, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc)));
            sprSchBP_Sheet1.Cells[33, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc)));
            sprSchBP_Sheet1.Cells[34, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus)));
            // Rows 35 to 40 take the expenses debited to P&L for other heads, in the same field
            // order as the credited rows 4 to 9 but without split rows.
            sprSchBP_Sheet1.Cells[35, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty)));
            sprSchBP_Sheet1.Cells[36, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains)));
            sprSchBP_Sheet1.Cells[37, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources)));
            sprSchBP_Sheet1.Cells[38, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF)));
            sprSchBP_Sheet1.Cells[39, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG)));
            sprSchBP_Sheet1.Cells[40, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBH)));
            // Rows 41 to 45 take expenses on exempt income, the 14A disallowance, total expenses,
            // adjusted P&L and the depreciation debited.
            sprSchBP_Sheet1.Cells[41, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc)));
            sprSchBP_Sheet1.Cells[42, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A)));
            sprSchBP_Sheet1.Cells[43, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL)));
            sprSchBP_Sheet1.Cells[44, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus)));
            sprSchBP_Sheet1.Cells[45, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct)));

            // Row 46 is skipped. DepreciationAllowUs32_1_ii goes to row 47 and
            // DepreciationAllowUs32_1_i to row 48, so the pairing does not follow suffix order;
            // row 49 takes their total from the JSON.
            sprSchBP_Sheet1.Cells[47, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii)));
            sprSchBP_Sheet1.Cells[48, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i)));
            sprSchBP_Sheet1.Cells[49, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct)));
            // Rows 50 to 57 take adjusted P&L after depreciation, the disallowances under 36, 37,
            // 40, 40A and 43B, InterestDisAllowUs23SMEAct and DeemIncUs41.
            sprSchBP_Sheet1.Cells[50, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc)));
            sprSchBP_Sheet1.Cells[51, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36)));
            sprSchBP_Sheet1.Cells[52, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37)));
            sprSchBP_Sheet1.Cells[53, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40)));
            sprSchBP_Sheet1.Cells[54, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A)));
            sprSchBP_Sheet1.Cells[55, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B)));
            sprSchBP_Sheet1.Cells[56, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct)));
            sprSchBP_Sheet1.Cells[57, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41)));

            // DeemIncUs3380HHD80IA is written to row 70 ahead of rows 58 to 69. Each assignment
            // targets a distinct cell, so this order does not change the result.
            sprSchBP_Sheet1.Cells[70, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA)));
            // Rows 58 to 69 take the deemed-income amounts one section per row, from 32AC through
            // 80IA.
            sprSchBP_Sheet1.Cells[58, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC)));
            sprSchBP_Sheet1.Cells[59, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD)));
            sprSchBP_Sheet1.Cells[60, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB)));
            sprSchBP_Sheet1.Cells[61, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA)));
            sprSchBP_Sheet1.Cells[62, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA)));
            sprSchBP_Sheet1.Cells[63, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB)));
            sprSchBP_Sheet1.Cells[64, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC)));
            sprSchBP_Sheet1.Cells[65, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A)));
            sprSchBP_Sheet1.Cells[66, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AC)));
            sprSchBP_Sheet1.Cells[67, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A)));
            sprSchBP_Sheet1.Cells[68, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD)));
            sprSchBP_Sheet1.Cells[69, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA)));

            // Rows 71 and 72 take DeemIncUs43CA and OthItemDisallowUs28To44DB.
            // AnyOthIncNotInclInExpDisallowPL then goes to row 78, written before rows 73 to 77.
            sprSchBP_Sheet1.Cells[71, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA)));
            sprSchBP_Sheet1.Cells[72, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DB)));
            sprSchBP_Sheet1.Cells[78, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL)));

            // Rows 73 to 77 take the salary, bonus, commission, interest and other expense amounts
            // from the disallowed-in-P&L fields.
            sprSchBP_Sheet1.Cells[73, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL)));
            sprSchBP_Sheet1.Cells[74, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL)));
            sprSchBP_Sheet1.Cells[75, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL)));
            sprSchBP_Sheet1.Cells[76, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL)));
            sprSchBP_Sheet1.Cells[77, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL)));
            // Row 79 takes the ICDS increase, row 80 the total after additions and row 81 the
            // 32(1)(iii) deduction; row 82 is skipped.
            sprSchBP_Sheet1.Cells[79, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj)));
            sprSchBP_Sheet1.Cells[80, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc)));
            sprSchBP_Sheet1.Cells[81, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii)));

            // Rows 83 to 89 take the deduction items, then the total of deductions and the
            // resulting P&L. The total is copied from the JSON, not added up from rows 83 to 87.
            sprSchBP_Sheet1.Cells[83, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt)));
            sprSchBP_Sheet1.Cells[84, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow)));
            sprSchBP_Sheet1.Cells[85, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow)));
            sprSchBP_Sheet1.Cells[86, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct)));
            sprSchBP_Sheet1.Cells[87, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj)));
            sprSchBP_Sheet1.Cells[88, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts)));
            sprSchBP_Sheet1.Cells[89, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec)));

            // Rows 91 to 96 take the deemed profits under 44AD to 44BBA, in the same section order
            // as rows 10 to 15.
            sprSchBP_Sheet1.Cells[91, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD)));
            sprSchBP_Sheet1.Cells[92, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA)));
            sprSchBP_Sheet1.Cells[93, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE)));
            sprSchBP_Sheet1.Cells[94, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B)));
            sprSchBP_Sheet1.Cells[95, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB)));
            sprSchBP_Sheet1.Cells[96, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA)));
            // As with row 125 above, the 44BBC deemed profit goes to row 126, and rows 97 and 98
            // are not written.
            sprSchBP_Sheet1.Cells[126, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBC)));

            // Row 99 takes 44DA and row 100 is skipped. Rows 101 to 103 take FirstSchTActOther,
            // the total deemed profit and the net P&L after adjustments. That total is copied from
            // the JSON, not computed from rows 91 to 101.
            sprSchBP_Sheet1.Cells[99, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA)));
            sprSchBP_Sheet1.Cells[101, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther)));
            sprSchBP_Sheet1.Cells[102, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs)));
            sprSchBP_Sheet1.Cells[103, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec)));

            // Row 110 is filled before rows 104 to 109, which take the rule 7, 7A, 7B1, 7B1A and 8
            // amounts and IncomeOtherThanRule. Each cell is distinct, so the order has no effect.
            sprSchBP_Sheet1.Cells[110, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C)));
            sprSchBP_Sheet1.Cells[104, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7)));
            sprSchBP_Sheet1.Cells[105, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A)));
            sprSchBP_Sheet1.Cells[106, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1)));
            sprSchBP_Sheet1.Cells[107, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A)));
            sprSchBP_Sheet1.Cells[108, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8)));
            sprSchBP_Sheet1.Cells[109, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule)));
            // Row 111 takes BalIncDeemedFrmAgri; row 112 is skipped.
            sprSchBP_Sheet1.Cells[111, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri)));

            // Rows 113 to 116 come from SpecBusinessInc, a section separate from
            // BusinessIncOthThanSpec. Row 117 is skipped before IncSpecifiedBusiness fills rows
            // 118 to 123.
            sprSchBP_Sheet1.Cells[113, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus)));
            sprSchBP_Sheet1.Cells[114, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DB)));
            sprSchBP_Sheet1.Cells[115, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DB)));
            sprSchBP_Sheet1.Cells[116, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus)));

            sprSchBP_Sheet1.Cells[118, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus)));
            sprSchBP_Sheet1.Cells[119, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DB)));
            sprSchBP_Sheet1.Cells[120, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DBOTDedSec35AD)));
            sprSchBP_Sheet1.Cells[121, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness)));
            sprSchBP_Sheet1.Cells[122, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD)));
            sprSchBP_Sheet1.Cells[123, intCol].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal)));

            // When DedUs35ADSubSec5Dtls is null, row 124 is not written by this method.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls))
            {
                foreach (ITRJson.ITR5Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson item in ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)
                    sprSchBP_Sheet1.Cells[124, intCol].Value = item.DedUs35ADSubSec5;
            }

            // The net income chargeable under this head goes to the txtNetTotalFromBP text box
            // rather than a grid row, using the same Val-to-string conversion.
            txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.IncChrgUnHdProftGain)));

            // The set-off grid has its own layout. Row 3 takes LossSetOffOnBusLoss in column 3.
            // Rows 4 and 5 put the current-year income in column 2, the loss set off in column 3
            // and the income after set-off in column 4.
            sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss)));
            // Row 4 is filled from SpeculativeInc, one field per column.
            sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead)));
            sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff)));
            sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff)));
            // Row 5 repeats the row 4 layout using SpecifiedInc.
            sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead)));
            sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff)));
            sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff)));
            // Rows 7 and 8 use only column 4, for the total loss set off and the loss remaining,
            // and row 6 is not written. These figures come from the JSON and are not computed from
            // rows 4 and 5.
            sprBPSetOff_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus)));
            sprBPSetOff_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus)));
        }
    }
}
