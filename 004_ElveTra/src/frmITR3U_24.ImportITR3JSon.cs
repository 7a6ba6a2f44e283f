/*
 * Copies the business-and-profession schedule of a parsed ITR-3 JSON object into this form's grids
 * and tables. Most scalar amounts are written as text into fixed rows of column 5 of
 * sprSchBP_Sheet1. The dividend split and the exempt-income details instead become new rows in
 * dtBP_IncCredited and dtBP_Exempt, keyed by TPITRMod1.intAssesseeNo and TPITRMod1.strAY. The
 * set-off figures go to fixed row and column positions in sprBPSetOff_Sheet1, and the final
 * chargeable total is also copied into txtNetTotalFromBP. Neither table is cleared here, so each
 * call appends its rows to whatever those tables already hold.
 */
namespace ElveTra
{
    using System;
    using System.ComponentModel;
    using System.Data;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using global::Microsoft.VisualBasic;
    using global::Microsoft.VisualBasic.ApplicationServices;
    using global::Microsoft.VisualBasic.CompilerServices;

    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR3 is passed by ref but never reassigned; the method only reads from it. Only
        /// Dividend, OtherThanDividend, ProfitFrmActCvrd, OperatingDividendAmt, OtherExmptIncDtls
        /// and ExpDebToPLOthHeadDtls are tested for null. If any other intermediate object in the
        /// chain, such as ITR3ScheduleBP, IncCredPL or DeemedProfitBusUs, is null, a
        /// NullReferenceException stops the method partway, and the cells written before that point
        /// keep their new values.
        /// </summary>
        private void ImortITR3ScheduleBP(ref global::BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            int Index;
            // Column 5 of sprSchBP_Sheet1 receives every scalar amount in this method. Each
            // schedule field maps to its own fixed row, and no row is written twice in this
            // column, so the order of these assignments does not affect the result.
            Index = 5;
            sprSchBP_Sheet1.Cells[1, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
            sprSchBP_Sheet1.Cells[2, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
            sprSchBP_Sheet1.Cells[3, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecifiedBus);
            // Rows 4 to 7 hold the income credited to the profit and loss account that belongs
            // under other heads: salary, house property, capital gains and other sources.
            sprSchBP_Sheet1.Cells[4, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Salary);
            sprSchBP_Sheet1.Cells[5, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
            sprSchBP_Sheet1.Cells[6, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
            sprSchBP_Sheet1.Cells[7, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
            // Dividend and OtherThanDividend are not shown in a cell of their own. Each one that
            // is not null becomes a separate dtBP_IncCredited row, so a call adds zero, one or two
            // rows. Any non-null value is enough, including zero, unlike the exempt operating
            // dividend below, which also needs a positive amount.
            if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
            {
                DataRow dr;
                dr = dtBP_IncCredited.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                // The description comes from the Tag of the label cell at row 7, column 4, beside
                // the other-sources amount just written to row 7, column 5. Both detail rows
                // therefore share that label, and Col1 is what tells them apart. GetObjectValue
                // returns a boxed value type as a copy and returns other objects unchanged.
                dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 4].Tag);
                dr["Col1"] = "Dividend Income";
                // The raw JSON value is stored in Col2 as it is, without the string conversion
                // used for grid cells, so the column's DataType governs how it is accepted.
                dr["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                dr["ITRType"] = "ITR-3";
                dtBP_IncCredited.Rows.Add(dr);
            }
            if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
            {
                DataRow dr;
                dr = dtBP_IncCredited.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 4].Tag);
                dr["Col1"] = "Other than Dividend Income";
                dr["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                dr["ITRType"] = "ITR-3";
                dtBP_IncCredited.Rows.Add(dr);
            }
            // Rows 8 to 10 carry the amounts credited under sections 115BBF, 115BBG and 115BBH.
            sprSchBP_Sheet1.Cells[8, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBF);
            sprSchBP_Sheet1.Cells[9, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBG);
            sprSchBP_Sheet1.Cells[10, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBH);
            // Row 18 is written before rows 11 to 17. This is harmless because every row is a
            // distinct cell.
            sprSchBP_Sheet1.Cells[18, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG);
            sprSchBP_Sheet1.Cells[11, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD);
            sprSchBP_Sheet1.Cells[12, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA);
            sprSchBP_Sheet1.Cells[13, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE);
            sprSchBP_Sheet1.Cells[14, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B);
            sprSchBP_Sheet1.Cells[15, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB);
            sprSchBP_Sheet1.Cells[16, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA);
            sprSchBP_Sheet1.Cells[17, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA);
            // ProfitFrmActCvrd is optional in the JSON. When it is null, rows 19 to 23 are left
            // with whatever text they already held instead of being blanked.
            if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd))
            {
                sprSchBP_Sheet1.Cells[19, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7);
                sprSchBP_Sheet1.Cells[20, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A);
                sprSchBP_Sheet1.Cells[21, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1);
                sprSchBP_Sheet1.Cells[22, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A);
                sprSchBP_Sheet1.Cells[23, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8);
            }
            // Rows 26 and 27 take the share of income from a firm and from an AOP/BOI. Row 28 is
            // filled later, after its detail rows have been added to dtBP_Exempt.
            sprSchBP_Sheet1.Cells[26, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
            sprSchBP_Sheet1.Cells[27, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);
            // The operating dividend becomes an exempt-income row only if it is not null and
            // Conversion.Val reads a number above zero from it. Val parses only the leading
            // numeric part, so 1500 adds a row while 0, a negative value or text with no leading
            // digits adds nothing.
            if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0)
            {
                {
                    // The row is filled and added to dtBP_Exempt in one step. Its Description is
                    // the Tag of the label cell at row 28, column 3, which is the same row whose
                    // column 5 later receives the total of other exempt income.
                    var withBlock = dtBP_Exempt.NewRow();
                    withBlock["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    withBlock["AY"] = TPITRMod1.strAY;
                    withBlock["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 3].Tag);
                    // Col1 holds the name reported alongside the dividend and Col2 holds its
                    // amount, the same layout the loop below uses for each revenue entry.
                    withBlock["Col1"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                    withBlock["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                    withBlock["ITRType"] = "ITR-3";
                    dtBP_Exempt.Rows.Add(withBlock);
                }
            }
            // Every entry in OtherExmptIncDtls adds one dtBP_Exempt row with no amount filter, so
            // zero-valued entries are kept. An empty collection adds nothing. These rows share the
            // row-28 description with the operating dividend row, so the table does not record
            // which source a row came from.
            if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
            {
                foreach (var OthrINC in ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                {
                    var withBlock1 = dtBP_Exempt.NewRow();
                    withBlock1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    withBlock1["AY"] = TPITRMod1.strAY;
                    withBlock1["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 3].Tag);
                    withBlock1["Col1"] = OthrINC.OperatingRevenueName;
                    withBlock1["Col2"] = OthrINC.OperatingRevenueAmt;
                    withBlock1["ITRType"] = "ITR-3";
                    dtBP_Exempt.Rows.Add(withBlock1);
                }
            }
            // Rows 28 and 29 take the JSON's own totals for other exempt income and for total
            // exempt income. They are copied as given rather than summed from the dtBP_Exempt rows
            // added above.
            sprSchBP_Sheet1.Cells[28, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
            sprSchBP_Sheet1.Cells[29, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempIncPL);
            sprSchBP_Sheet1.Cells[30, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);
            // ExpDebToPLOthHeadDtls is optional. When it is null, rows 31 to 37 keep their
            // previous text, just as rows 19 to 23 do for ProfitFrmActCvrd.
            if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls))
            {
                sprSchBP_Sheet1.Cells[31, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Salary);
                sprSchBP_Sheet1.Cells[32, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
                sprSchBP_Sheet1.Cells[33, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
                sprSchBP_Sheet1.Cells[34, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
                sprSchBP_Sheet1.Cells[35, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBF);
                sprSchBP_Sheet1.Cells[36, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBG);
                sprSchBP_Sheet1.Cells[37, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBH);
            }
            // Rows 38 to 42 cover exempt-income expenses, the section 14A disallowance, total
            // expenses, the adjusted profit and book depreciation. Row 43 is not written by this
            // method.
            sprSchBP_Sheet1.Cells[38, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);
            sprSchBP_Sheet1.Cells[39, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
            sprSchBP_Sheet1.Cells[40, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);
            sprSchBP_Sheet1.Cells[41, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);
            sprSchBP_Sheet1.Cells[42, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);
            // The clause-ii depreciation goes to row 44, above the clause-i amount in row 45, and
            // row 46 takes the total depreciation allowable.
            sprSchBP_Sheet1.Cells[44, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
            sprSchBP_Sheet1.Cells[45, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);
            sprSchBP_Sheet1.Cells[46, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);
            sprSchBP_Sheet1.Cells[47, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);
            // Rows 48 to 54 take the amounts disallowed under sections 36, 37, 40, 40A and 43B,
            // interest disallowed under the SME Act, and deemed income under section 41.
            sprSchBP_Sheet1.Cells[48, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
            sprSchBP_Sheet1.Cells[49, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
            sprSchBP_Sheet1.Cells[50, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
            sprSchBP_Sheet1.Cells[51, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);
            sprSchBP_Sheet1.Cells[52, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);
            sprSchBP_Sheet1.Cells[53, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);
            sprSchBP_Sheet1.Cells[54, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);
            // This combined deemed-income field goes to row 64, after the individual sections in
            // rows 55 to 63 that are written next.
            sprSchBP_Sheet1.Cells[64, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
            sprSchBP_Sheet1.Cells[55, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
            sprSchBP_Sheet1.Cells[56, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
            sprSchBP_Sheet1.Cells[57, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
            sprSchBP_Sheet1.Cells[58, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
            sprSchBP_Sheet1.Cells[59, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
            sprSchBP_Sheet1.Cells[60, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
            sprSchBP_Sheet1.Cells[61, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
            sprSchBP_Sheet1.Cells[62, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
            sprSchBP_Sheet1.Cells[63, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
            sprSchBP_Sheet1.Cells[65, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);
            sprSchBP_Sheet1.Cells[66, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);
            // Row 72, other income not included elsewhere, is written before its breakdown into
            // salary, bonus, commission, interest and others in rows 67 to 71.
            sprSchBP_Sheet1.Cells[72, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
            sprSchBP_Sheet1.Cells[67, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInSalary);
            sprSchBP_Sheet1.Cells[68, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInBonus);
            sprSchBP_Sheet1.Cells[69, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInCommission);
            sprSchBP_Sheet1.Cells[70, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInInterest);
            sprSchBP_Sheet1.Cells[71, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInOthers);
            // Rows 73 to 75 take the ICDS increase, the total after additions and the section
            // 32(1)(iii) deduction. Row 76 is not written here.
            sprSchBP_Sheet1.Cells[73, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);
            sprSchBP_Sheet1.Cells[74, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);
            sprSchBP_Sheet1.Cells[75, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);
            // Rows 77 to 83 take the deductions allowed and the profit after those adjustments.
            // Row 84 is skipped, and row 85 begins the deemed-profit block.
            sprSchBP_Sheet1.Cells[77, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
            sprSchBP_Sheet1.Cells[78, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
            sprSchBP_Sheet1.Cells[79, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
            sprSchBP_Sheet1.Cells[80, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);
            sprSchBP_Sheet1.Cells[81, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);
            sprSchBP_Sheet1.Cells[82, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);
            sprSchBP_Sheet1.Cells[83, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);
            // DeemedProfitBusUs is read without a null check. Rows 85 to 91 take the section 44AD
            // to 44DA deemed profits, and row 92 takes their total as supplied.
            sprSchBP_Sheet1.Cells[85, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD);
            sprSchBP_Sheet1.Cells[86, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA);
            sprSchBP_Sheet1.Cells[87, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
            sprSchBP_Sheet1.Cells[88, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
            sprSchBP_Sheet1.Cells[89, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
            sprSchBP_Sheet1.Cells[90, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
            sprSchBP_Sheet1.Cells[91, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
            sprSchBP_Sheet1.Cells[92, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);
            sprSchBP_Sheet1.Cells[93, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec);
            // The net figure for rules 7A, 7B and 7C goes to row 100, below the rule-by-rule
            // amounts in rows 94 to 99 that are written next.
            sprSchBP_Sheet1.Cells[100, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C);
            sprSchBP_Sheet1.Cells[94, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7);
            sprSchBP_Sheet1.Cells[95, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A);
            sprSchBP_Sheet1.Cells[96, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1);
            sprSchBP_Sheet1.Cells[97, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A);
            sprSchBP_Sheet1.Cells[98, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8);
            sprSchBP_Sheet1.Cells[99, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule);
            // Row 101 takes the balance income deemed from agriculture, which closes the block for
            // businesses other than speculative and specified ones.
            sprSchBP_Sheet1.Cells[101, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri);
            // Rows 103 to 106 come from SpecBusinessInc, which is speculative business income.
            // Rows 108 to 113 come from SpecifiedBusinessInc. Row 107 is not touched.
            sprSchBP_Sheet1.Cells[103, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
            sprSchBP_Sheet1.Cells[104, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
            sprSchBP_Sheet1.Cells[105, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.DeductUs28to44DA);
            sprSchBP_Sheet1.Cells[106, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);
            sprSchBP_Sheet1.Cells[108, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.NetPLFrmSpecifiedBus);
            sprSchBP_Sheet1.Cells[109, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.AddSec28to44DA);
            sprSchBP_Sheet1.Cells[110, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedSec28to44DAOTDedSec35AD);
            sprSchBP_Sheet1.Cells[111, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.ProfitLossSpecifiedBusiness);
            sprSchBP_Sheet1.Cells[112, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DeductionUs35AD);
            sprSchBP_Sheet1.Cells[113, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.PLFrmSpecifiedBus);
            // Row 114 holds the income chargeable under the business head. The same JSON value is
            // written again into txtNetTotalFromBP two lines below.
            sprSchBP_Sheet1.Cells[114, Index].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);
            // This cell is set through Value instead of Text, so it receives the object itself
            // rather than its string form, and the cell's type decides how it is shown.
            sprSchBP_Sheet1.Cells[115, Index].Value = ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedUs35ADSubSec5Dtls;
            txtNetTotalFromBP.Text = Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);
            // In sprBPSetOff_Sheet1, row 3 takes only the loss set off against business loss, in
            // column 3. Rows 4 and 5 hold speculative and specified income, with column 2 for the
            // income before set-off, column 3 for the loss set off and column 4 for the income
            // remaining.
            sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);
            sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);
            sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);
            // Rows 6 and 7 take the total loss set off and the loss still remaining, both in
            // column 3, which is the set-off column used in the rows above.
            sprBPSetOff_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);
            sprBPSetOff_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);
        }
    }
}
