/*
 * Copies the business-income schedule of an imported ITR-5 JSON object into this form's grids, one
 * text box and two DataTables. ImportScheduleBP walks the nested schedule object, turns each
 * amount into a number with Conversion.Val and writes it back as text into column 5 of
 * sprSchBP_Sheet1 at a fixed row, so the grid's row layout and the JSON fields must stay matched
 * one for one. Optional detail lists become rows of dtBP_IncCredited and dtBP_Exempt, stamped with
 * the assessee number and AY from TPITRMod1. Set-off figures go to fixed cells of
 * sprBPSetOff_Sheet1. The method never clears a grid or a table, so each call appends its detail
 * rows again.
 */
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.CorpScheduleBPJson.IncCredPLJSon.OtherExmptIncDtlJson;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.CorpScheduleBPJson.IncSpecifiedBusinessJson;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads the schedule from ITR5 and pushes every figure into the UI; ITR5 is read through
        /// but never reassigned, so the caller's reference is unchanged despite ref. Each amount
        /// goes through Val then ToString, so "1500" shows as 1500, blank text as 0, and text is
        /// cut at the first non-numeric character, e.g. "12,500" becomes 12. Every nested object
        /// dereferenced without an IsNothing check, such as BusinessIncOthThanSpec,
        /// ProfitLossInclRefrdSec and BusSetoffCurrYr, must be non-null or the access throws
        /// NullReferenceException partway through, leaving the grid partly filled.
        /// </summary>
        private void ImportScheduleBP(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Business Income
            long ctrl = 5;

            // Rows 1 to 3 take profit before tax and the two business results that the schedule
            // later treats on their own lines.
            sprSchBP_Sheet1.Cells[1, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL));
            sprSchBP_Sheet1.Cells[2, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus));
            sprSchBP_Sheet1.Cells[3, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus));
            // Rows 4 to 6 hold income credited to profit and loss that belongs to other heads; the
            // same three heads reappear as expenses in rows 35 to 37.
            sprSchBP_Sheet1.Cells[4, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty));
            sprSchBP_Sheet1.Cells[5, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains));
            sprSchBP_Sheet1.Cells[6, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources));
            // The dividend split of the other-sources figure is not shown in the grid; when
            // present, it becomes a detail row in dtBP_IncCredited instead. Only presence is
            // checked, so a zero amount still yields a row, unlike the exempt dividend further
            // down, which also needs a positive amount.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
            {
                // Each detail row carries the assessee number and AY so it can be matched to this
                // return, and its Description is the Tag of grid cell (6, 4), tying the row to the
                // other-sources line.
                DataRow newRow2 = dtBP_IncCredited.NewRow();
                newRow2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                newRow2["AY"] = TPITRMod1.strAY;
                newRow2["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                newRow2["Col1"] = "Dividend Income";
                // The amount is stored as the JSON holds it, without Val, so any conversion
                // depends on the DataTable column type.
                newRow2["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                newRow2["ITRType"] = "ITR-5";
                dtBP_IncCredited.Rows.Add(newRow2);
            }
            // Same shape as the dividend row; only the Col1 label and the amount differ, and both
            // rows share the row 6 Tag.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
            {
                DataRow newRow3 = dtBP_IncCredited.NewRow();
                newRow3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                newRow3["AY"] = TPITRMod1.strAY;
                newRow3["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                newRow3["Col1"] = "Other than Dividend Income";
                newRow3["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                newRow3["ITRType"] = "ITR-5";
                dtBP_IncCredited.Rows.Add(newRow3);
            }
            // Rows 7 to 9 carry the three special-section amounts credited to profit and loss;
            // their expense counterparts land in rows 38 to 40.
            sprSchBP_Sheet1.Cells[7, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF));
            sprSchBP_Sheet1.Cells[8, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG));
            sprSchBP_Sheet1.Cells[9, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH));
            //p & l am
            sprSchBP_Sheet1.Cells[10, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD));
            // Rows 10 to 15, 18 and 20 take the profit lines from ProfitLossInclRefrdSec; rows 16,
            // 17 and 19 are not written, so whatever they held before stays.
            sprSchBP_Sheet1.Cells[11, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA));
            sprSchBP_Sheet1.Cells[12, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE));
            sprSchBP_Sheet1.Cells[13, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B));
            sprSchBP_Sheet1.Cells[14, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB));
            sprSchBP_Sheet1.Cells[15, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA));
            sprSchBP_Sheet1.Cells[18, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA));
            sprSchBP_Sheet1.Cells[20, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B));
            // Row 21 is fed from a field directly on BusinessIncOthThanSpec, not from
            // ProfitLossInclRefrdSec like the rows above.
            sprSchBP_Sheet1.Cells[21, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B));
            //Deemed Undre Business Income
            sprSchBP_Sheet1.Cells[28, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd));
            // The total went into row 28 just above, before its parts in rows 23 to 27; each cell
            // write is independent, so the order does not matter, and nothing here checks that the
            // parts add up to the total.
            sprSchBP_Sheet1.Cells[23, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7));
            sprSchBP_Sheet1.Cells[24, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A));
            sprSchBP_Sheet1.Cells[25, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1));
            sprSchBP_Sheet1.Cells[26, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A));
            sprSchBP_Sheet1.Cells[27, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8));
            //Credited to P/L
            sprSchBP_Sheet1.Cells[30, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc));
            sprSchBP_Sheet1.Cells[31, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc));
            // The && chain short-circuits, so OtherExmptIncDtl is known non-null before its
            // members are read. The amount must also parse above zero: "2500" adds a row, while
            // "0", a negative value or text starting with a non-digit adds none.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl) && !Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0d)
            {
                DataRow newRow4 = dtBP_Exempt.NewRow();
                newRow4["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                newRow4["AY"] = TPITRMod1.strAY;
                // Exempt rows take their Description from column 3 of row 31, while the
                // credited-income rows above use column 4 of row 6.
                newRow4["Description"] = sprSchBP_Sheet1.Cells[31, 3].Tag;
                newRow4["Col1"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                // The raw JSON value is stored here, while the loop below stores the Val-parsed
                // number, so the two kinds of rows may hold different value types in Col2.
                newRow4["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                newRow4["ITRType"] = "ITR-5";
                dtBP_Exempt.Rows.Add(newRow4);
            }
            // A null list is skipped and an empty list adds nothing; every entry present becomes a
            // row whatever its amount, with no positive-amount filter as on the dividend row.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl) && !Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
            {
                foreach (OtherExmptIncDtlsJSon otherExmptIncDtlsJSon in ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                {
                    DataRow newRow5 = dtBP_Exempt.NewRow();
                    newRow5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    newRow5["AY"] = TPITRMod1.strAY;
                    newRow5["Description"] = sprSchBP_Sheet1.Cells[31, 3].Tag;
                    newRow5["Col1"] = otherExmptIncDtlsJSon.OperatingRevenueName;
                    // Val turns the revenue amount into a double before it is stored, so blank
                    // text lands as 0.
                    newRow5["Col2"] = Conversion.Val(otherExmptIncDtlsJSon.OperatingRevenueAmt);
                    newRow5["ITRType"] = "ITR-5";
                    dtBP_Exempt.Rows.Add(newRow5);
                }
            }
            // Rows 32 and 33 take the other-exempt and total-exempt amounts straight from the
            // JSON; they are not recomputed from the rows just added to dtBP_Exempt.
            sprSchBP_Sheet1.Cells[32, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc));
            sprSchBP_Sheet1.Cells[33, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc));
            //Debited to PL Expenses
            sprSchBP_Sheet1.Cells[34, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus));
            // Rows 35 to 40 mirror income rows 4 to 9 field for field, using ExpDebToPLOthHeadDtls
            // in place of IncRecCredPLOthHeadDtls.
            sprSchBP_Sheet1.Cells[35, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty));
            sprSchBP_Sheet1.Cells[36, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains));
            sprSchBP_Sheet1.Cells[37, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources));
            sprSchBP_Sheet1.Cells[38, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF));
            sprSchBP_Sheet1.Cells[39, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG));
            sprSchBP_Sheet1.Cells[40, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBH));
            // Rows 41 to 45 hold the exempt-income expenses, the section 14A disallowance, the
            // expense total, the adjusted result and book depreciation.
            sprSchBP_Sheet1.Cells[41, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc));
            sprSchBP_Sheet1.Cells[42, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A));
            sprSchBP_Sheet1.Cells[43, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL));
            sprSchBP_Sheet1.Cells[44, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus));
            sprSchBP_Sheet1.Cells[45, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct));
            //Depreciation allowable Under Income-tax
            sprSchBP_Sheet1.Cells[47, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii));
            // The 32(1)(ii) amount went to row 47 just above; the 32(1)(i) amount goes to row 48,
            // after it, with the total in row 49.
            sprSchBP_Sheet1.Cells[48, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i));
            sprSchBP_Sheet1.Cells[49, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct));
            //Adjusted P/L for business. Other than speculative
            sprSchBP_Sheet1.Cells[50, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc));
            // Rows 51 to 57 take the disallowances and deemed income in the order the schedule
            // lists them.
            sprSchBP_Sheet1.Cells[51, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36));
            sprSchBP_Sheet1.Cells[52, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37));
            sprSchBP_Sheet1.Cells[53, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40));
            sprSchBP_Sheet1.Cells[54, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A));
            sprSchBP_Sheet1.Cells[55, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B));
            sprSchBP_Sheet1.Cells[56, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct));
            sprSchBP_Sheet1.Cells[57, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41));
            // Row 70 is written out of sequence among rows 57 to 69; since each cell is set
            // independently, the result is the same as writing it in row order.
            sprSchBP_Sheet1.Cells[70, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA));
            sprSchBP_Sheet1.Cells[58, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC));
            sprSchBP_Sheet1.Cells[59, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD));
            sprSchBP_Sheet1.Cells[60, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB));
            sprSchBP_Sheet1.Cells[61, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA));
            sprSchBP_Sheet1.Cells[62, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA));
            sprSchBP_Sheet1.Cells[63, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB));
            sprSchBP_Sheet1.Cells[64, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC));
            sprSchBP_Sheet1.Cells[65, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A));
            sprSchBP_Sheet1.Cells[66, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AC));
            sprSchBP_Sheet1.Cells[67, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A));
            sprSchBP_Sheet1.Cells[68, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD));
            sprSchBP_Sheet1.Cells[69, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA));
            sprSchBP_Sheet1.Cells[71, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA));
            sprSchBP_Sheet1.Cells[72, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DB));
            // Row 78 is filled before rows 73 to 77; moving this line does not change the outcome.
            sprSchBP_Sheet1.Cells[78, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL));
            sprSchBP_Sheet1.Cells[73, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL));
            sprSchBP_Sheet1.Cells[74, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL));
            sprSchBP_Sheet1.Cells[75, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL));
            sprSchBP_Sheet1.Cells[76, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL));
            sprSchBP_Sheet1.Cells[77, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL));
            // Rows 79 and 80 close the additions block: an ICDS adjustment and the total after
            // additions.
            sprSchBP_Sheet1.Cells[79, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj));
            sprSchBP_Sheet1.Cells[80, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc));
            //Deductions
            sprSchBP_Sheet1.Cells[81, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii));
            // Row 82 is not written, so the deductions run from row 81 and then rows 83 to 88,
            // with the result after deductions in row 89.
            sprSchBP_Sheet1.Cells[83, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt));
            sprSchBP_Sheet1.Cells[84, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow));
            sprSchBP_Sheet1.Cells[85, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow));
            sprSchBP_Sheet1.Cells[86, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct));
            sprSchBP_Sheet1.Cells[87, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj));
            sprSchBP_Sheet1.Cells[88, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts));
            sprSchBP_Sheet1.Cells[89, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec));
            //Deemed Income under Income tax act
            sprSchBP_Sheet1.Cells[91, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD));
            // Deemed-profit sections fill rows 91 to 96, 99 and 101, leaving rows 97, 98 and 100
            // untouched; row 102 holds the total as given in the JSON.
            sprSchBP_Sheet1.Cells[92, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA));
            sprSchBP_Sheet1.Cells[93, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE));
            sprSchBP_Sheet1.Cells[94, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B));
            sprSchBP_Sheet1.Cells[95, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB));
            sprSchBP_Sheet1.Cells[96, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA));
            sprSchBP_Sheet1.Cells[99, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA));
            sprSchBP_Sheet1.Cells[101, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther));
            sprSchBP_Sheet1.Cells[102, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs));
            //Net Profit/ Loss
            sprSchBP_Sheet1.Cells[103, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec));
            // Row 110 is set ahead of rows 104 to 109; the net result after adjustments sits in
            // row 103.
            sprSchBP_Sheet1.Cells[110, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C));
            //Chargeable to Tax
            sprSchBP_Sheet1.Cells[104, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7));
            // Rows 104 to 109 take the chargeable and deemed-chargeable amounts under each rule,
            // as given in the JSON.
            sprSchBP_Sheet1.Cells[105, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A));
            sprSchBP_Sheet1.Cells[106, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1));
            sprSchBP_Sheet1.Cells[107, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A));
            sprSchBP_Sheet1.Cells[108, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8));
            sprSchBP_Sheet1.Cells[109, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule));
            // Row 111 takes the agricultural-income balance field, BalIncDeemedFrmAgri.
            sprSchBP_Sheet1.Cells[111, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri));
            //Speceified Business
            sprSchBP_Sheet1.Cells[113, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus));
            // Rows 113 to 116 come from SpecBusinessInc and rows 118 to 123 from
            // IncSpecifiedBusiness; these are two separate objects in the JSON, and both must be
            // present.
            sprSchBP_Sheet1.Cells[114, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DB));
            sprSchBP_Sheet1.Cells[115, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DB));
            sprSchBP_Sheet1.Cells[116, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus));
            //Speceified Business Income Charagable Deduction
            sprSchBP_Sheet1.Cells[118, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus));
            sprSchBP_Sheet1.Cells[119, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DB));
            sprSchBP_Sheet1.Cells[120, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DBOTDedSec35AD));
            sprSchBP_Sheet1.Cells[121, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness));
            sprSchBP_Sheet1.Cells[122, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD));
            sprSchBP_Sheet1.Cells[123, (int)ctrl].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal));
            // A null list leaves row 124 untouched; a non-null list must be enumerable by the
            // foreach.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls))
            {
                foreach (DedUs35ADSubSec5DtlsJson dedUs35ADSubSec5DtlsJson in ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)
                {
                    // Every entry writes the same cell, so after the loop row 124 holds only the
                    // last entry's value; it is set through Value without Val, unlike the Text
                    // writes above.
                    sprSchBP_Sheet1.Cells[124, (int)ctrl].Value = dedUs35ADSubSec5DtlsJson.DedUs35ADSubSec5;
                }
            }
            // The text box shows the schedule's chargeable total as given in the JSON, parsed
            // through Val; it is not summed from the grid.
            txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncChrgUnHdProftGain));
            //Speculative Business
            //From Current year BP
            sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss));
            // Row 4 holds speculative income and row 5 specified income, with column 2 as income
            // under the head, column 3 as loss set off and column 4 as income after set-off. All
            // three come from the JSON, so 10000, 4000 and 6000 display as given, and nothing
            // checks that 10000 − 4000 = 6000.
            sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead));
            sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff));
            sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff));
            sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead));
            sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff));
            sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff));
            // Rows 7 and 8 take the total set-off and the remaining loss in column 4 only; row 6
            // is not written here.
            sprBPSetOff_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus));
            sprBPSetOff_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus));
        }
    }
}
