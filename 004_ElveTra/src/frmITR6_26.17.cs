/*
 * Copies the Schedule BP part of a parsed ITR-6 JSON object into this form: the Schedule BP grid,
 * two supporting data tables, a total text box and the business loss set-off grid. Each scalar
 * amount goes to a fixed row of column 5 of sprSchBP_Sheet1, and most pass through Conversion.Val
 * so the cell holds a number. Items the grid does not show directly become new rows in
 * dtBP_IncCredited and dtBP_Exempt. These are the dividend split and the exempt income details,
 * and each row is stamped with the assessee number and assessment year held in TPITRMod1. The
 * set-off figures are then written to sprBPSetOff_Sheet1, and sprSchBP_Change is called last, once
 * every imported value is in place.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using Conversion = Microsoft.VisualBasic.Conversion;

namespace ElveTra;

public partial class frmITR6_26 : Form
{
    /// <summary>
    /// Reads everything from ITR6.CorpScheduleBP. Nested objects such as BusinessIncOthThanSpec,
    /// IncRecCredPLOthHeadDtls, ProfitLossInclRefrdSec, DeemedProfitBusUs, SpecBusinessInc,
    /// IncSpecifiedBusiness and BusSetoffCurrYr are dereferenced without a null check. The JSON
    /// must therefore contain them, or the import stops part-way with the sheet only partly filled.
    /// The parameter is passed by ref but is never reassigned here.
    /// </summary>
    private void ImportScheduleBP(ref ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
    {
        // Every imported amount goes into column 5 of sprSchBP_Sheet1, and the row index selects
        // the schedule line. Rows are addressed by fixed numbers, so inserting or moving a row in
        // the sheet design shifts every mapping below it.
        short num = 5;
        // Conversion.Val reads the leading numeric part of the value's text and returns a double,
        // so a JSON value of "1500" is stored in the cell's Value as 1500.0, not as text.
        sprSchBP_Sheet1.Cells[1, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
        sprSchBP_Sheet1.Cells[2, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
        sprSchBP_Sheet1.Cells[3, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus);
        sprSchBP_Sheet1.Cells[4, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
        sprSchBP_Sheet1.Cells[5, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
        sprSchBP_Sheet1.Cells[6, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
        // The dividend and non-dividend parts are not placed in the sheet. Each part that is
        // present becomes one row of dtBP_IncCredited, so a call adds zero, one or two rows.
        if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
        {
            // The new row is filled column by column and only then appended with Rows.Add, because
            // NewRow alone does not put it in the table.
            var dataRow = dtBP_IncCredited.NewRow();
            dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
            dataRow["AY"] = TPITRMod1.strAY;
            // The description comes from the Tag of cell [7,4], so both dividend rows carry the
            // same description, and that Tag must already be set when the import runs.
            dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 4].Tag);
            dataRow["Col1"] = "Dividend Income";
            // Col2 receives the JSON value as it is, without Conversion.Val, so the stored form
            // follows the column type of dtBP_IncCredited.
            dataRow["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
            dataRow["ITRType"] = "ITR-6";
            // Rows are appended without clearing dtBP_IncCredited first, so each call adds its
            // rows again unless the caller empties the table beforehand.
            dtBP_IncCredited.Rows.Add(dataRow);
        }
        if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls
                .OtherThanDividend))
        {
            // Uses the same layout as the dividend row above; only the Col1 label and the amount
            // differ.
            var dataRow = dtBP_IncCredited.NewRow();
            dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
            dataRow["AY"] = TPITRMod1.strAY;
            dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 4].Tag);
            dataRow["Col1"] = "Other than Dividend Income";
            dataRow["Col2"] =
                ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
            dataRow["ITRType"] = "ITR-6";
            dtBP_IncCredited.Rows.Add(dataRow);
        }

        // Rows 7 to 9 are filled after the dividend rows, and row 19 is filled next, so the order
        // of writes does not follow the order of rows.
        sprSchBP_Sheet1.Cells[7, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF);
        sprSchBP_Sheet1.Cells[8, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG);
        sprSchBP_Sheet1.Cells[9, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH);
        sprSchBP_Sheet1.Cells[19, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B);
        // This group sets the cell's Text to the string form of the parsed number rather than its
        // Value. For example, 2500.0 is written as "2500", so these cells hold text.
        sprSchBP_Sheet1.Cells[10, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44AE));
        sprSchBP_Sheet1.Cells[11, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44B));
        sprSchBP_Sheet1.Cells[12, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44BB));
        sprSchBP_Sheet1.Cells[13, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44BBA));
        sprSchBP_Sheet1.Cells[14, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44BBA));
        // Rows 126 and 129 lie far below rows 10 to 18 but are filled here because their values
        // come from the same ProfitLossInclRefrdSec object.
        sprSchBP_Sheet1.Cells[126, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44BBC));
        sprSchBP_Sheet1.Cells[129, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44BBD));
        sprSchBP_Sheet1.Cells[15, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44D));
        sprSchBP_Sheet1.Cells[16, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitLossUs44DA));
        sprSchBP_Sheet1.Cells[17, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .ProfitChapterXIIG));
        sprSchBP_Sheet1.Cells[18, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec
                .FirstSchITActOthr115B));
        sprSchBP_Sheet1.Cells[20, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGUs115B);
        // Row 26 takes the total from the JSON before its parts in rows 21 to 25 are written, and
        // the import does not add the parts up.
        sprSchBP_Sheet1.Cells[26, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd);
        // These five rows read from the ProfitFrmActCvrd object, which must be present in the
        // JSON.
        sprSchBP_Sheet1.Cells[21, (int)num].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP
            .BusinessIncOthThanSpec.ProfitFrmActCvrd
            .ProfitFrmActCvrdUndrRule7));
        sprSchBP_Sheet1.Cells[22, (int)num].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP
            .BusinessIncOthThanSpec.ProfitFrmActCvrd
            .ProfitFrmActCvrdUndrRule7A));
        sprSchBP_Sheet1.Cells[23, (int)num].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP
            .BusinessIncOthThanSpec.ProfitFrmActCvrd
            .ProfitFrmActCvrdUndrRule7B1));
        sprSchBP_Sheet1.Cells[24, (int)num].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP
            .BusinessIncOthThanSpec.ProfitFrmActCvrd
            .ProfitFrmActCvrdUndrRule7B1A));
        sprSchBP_Sheet1.Cells[25, (int)num].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP
            .BusinessIncOthThanSpec.ProfitFrmActCvrd
            .ProfitFrmActCvrdUndrRule8));
        sprSchBP_Sheet1.Cells[28, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
        sprSchBP_Sheet1.Cells[29, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);
        // Exempt income details are optional. If OtherExmptIncDtl is absent, no rows are added to
        // dtBP_Exempt and only rows 30 and 31 are written below.
        if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
        {
            // An operating dividend row is added only when the amount is present and parses to
            // more than zero. For example, "0" or "abc" both parse to 0.0 and add no row, while
            // "1200" adds one.
            if (!Information.IsNothing(
                    ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) &&
                Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl
                    .OperatingDividendAmt) > 0.0)
            {
                var dataRow = dtBP_Exempt.NewRow();
                dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dataRow["AY"] = TPITRMod1.strAY;
                // This row takes its description from the Tag of cell [31,3], while the per-item
                // rows below use the Tag of cell [28,3].
                dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 3].Tag);
                dataRow["Col1"] =
                    ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                // Col2 stores the raw amount here, whereas each item row below stores
                // Conversion.Val of its amount.
                dataRow["Col2"] =
                    ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                dataRow["ITRType"] = "ITR-6";
                dtBP_Exempt.Rows.Add(dataRow);
            }

            // Each entry of OtherExmptIncDtls becomes one row of dtBP_Exempt with its name in
            // Col1. An empty list adds nothing, and amounts are not filtered, so an entry with a
            // zero amount still adds a row.
            if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl
                    .OtherExmptIncDtls))
                foreach (var otherExmptIncDtlsJSon in ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL
                             .OtherExmptIncDtl
                             .OtherExmptIncDtls)
                {
                    var dataRow = dtBP_Exempt.NewRow();
                    dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dataRow["AY"] = TPITRMod1.strAY;
                    dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 3].Tag);
                    dataRow["Col1"] = otherExmptIncDtlsJSon.OperatingRevenueName;
                    dataRow["Col2"] = Conversion.Val(otherExmptIncDtlsJSon.OperatingRevenueAmt);
                    dataRow["ITRType"] = "ITR-6";
                    dtBP_Exempt.Rows.Add(dataRow);
                }
        }

        // Rows 30 and 31 receive totals straight from the JSON, not sums of the rows just added to
        // dtBP_Exempt.
        sprSchBP_Sheet1.Cells[30, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
        sprSchBP_Sheet1.Cells[31, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc);
        sprSchBP_Sheet1.Cells[131, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPLNotChargable);
        sprSchBP_Sheet1.Cells[32, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);
        // Rows 33 to 38 read from the ExpDebToPLOthHeadDtls object, which must be present.
        sprSchBP_Sheet1.Cells[33, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
        sprSchBP_Sheet1.Cells[34, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
        sprSchBP_Sheet1.Cells[35, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
        sprSchBP_Sheet1.Cells[36, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF);
        sprSchBP_Sheet1.Cells[37, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);
        sprSchBP_Sheet1.Cells[38, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);
        sprSchBP_Sheet1.Cells[39, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);
        sprSchBP_Sheet1.Cells[40, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
        sprSchBP_Sheet1.Cells[41, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .TotExpDebPL);
        sprSchBP_Sheet1.Cells[42, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);
        sprSchBP_Sheet1.Cells[43, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);
        // Rows 45 to 47 come from DepreciationAllowITAct32. This method does not write row 44, so
        // that row keeps whatever the sheet already holds.
        sprSchBP_Sheet1.Cells[45, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
        sprSchBP_Sheet1.Cells[46, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DepreciationAllowITAct32.DepreciationAllowUs32_1_i);
        sprSchBP_Sheet1.Cells[47, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);
        sprSchBP_Sheet1.Cells[48, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);
        sprSchBP_Sheet1.Cells[49, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
        sprSchBP_Sheet1.Cells[50, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
        sprSchBP_Sheet1.Cells[51, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
        sprSchBP_Sheet1.Cells[52, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);
        sprSchBP_Sheet1.Cells[53, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);
        sprSchBP_Sheet1.Cells[54, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);
        // The deemed income items are written out of row order, so check both the row index and
        // the source field when changing any one mapping.
        sprSchBP_Sheet1.Cells[55, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);
        sprSchBP_Sheet1.Cells[68, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
        sprSchBP_Sheet1.Cells[56, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC);
        sprSchBP_Sheet1.Cells[57, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
        sprSchBP_Sheet1.Cells[58, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
        sprSchBP_Sheet1.Cells[59, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
        sprSchBP_Sheet1.Cells[60, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
        sprSchBP_Sheet1.Cells[61, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
        sprSchBP_Sheet1.Cells[62, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
        sprSchBP_Sheet1.Cells[63, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
        sprSchBP_Sheet1.Cells[64, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
        sprSchBP_Sheet1.Cells[65, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
        sprSchBP_Sheet1.Cells[66, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
        sprSchBP_Sheet1.Cells[67, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
        sprSchBP_Sheet1.Cells[68, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);
        // Row 70 and rows 73 to 78 are filled from here on, while rows 71 and 72 are not written
        // by this method.
        sprSchBP_Sheet1.Cells[70, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);
        sprSchBP_Sheet1.Cells[76, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
        sprSchBP_Sheet1.Cells[73, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL);
        sprSchBP_Sheet1.Cells[74, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL);
        sprSchBP_Sheet1.Cells[75, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL);
        sprSchBP_Sheet1.Cells[77, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);
        sprSchBP_Sheet1.Cells[78, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .TotAfterAddToPLDeprOthSpecInc);
        // Deductions fill rows 79 to 87, with row 80 not written. Row 87 takes the total from the
        // JSON rather than a sum of the lines above.
        sprSchBP_Sheet1.Cells[79, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);
        sprSchBP_Sheet1.Cells[81, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC);
        sprSchBP_Sheet1.Cells[82, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
        sprSchBP_Sheet1.Cells[83, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
        sprSchBP_Sheet1.Cells[84, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
        sprSchBP_Sheet1.Cells[85, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);
        sprSchBP_Sheet1.Cells[86, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);
        sprSchBP_Sheet1.Cells[87, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);
        sprSchBP_Sheet1.Cells[88, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);
        // Rows 90 to 99, plus rows 127 and 130, come from DeemedProfitBusUs, which must be
        // present. Row 99 receives the JSON total.
        sprSchBP_Sheet1.Cells[90, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44AE);
        sprSchBP_Sheet1.Cells[91, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44B);
        sprSchBP_Sheet1.Cells[92, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44BB);
        sprSchBP_Sheet1.Cells[93, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44BBA);
        sprSchBP_Sheet1.Cells[94, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44BBB);
        sprSchBP_Sheet1.Cells[95, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44D);
        sprSchBP_Sheet1.Cells[96, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44DA);
        sprSchBP_Sheet1.Cells[97, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.ChapterXIIG);
        sprSchBP_Sheet1.Cells[127, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44BBC);
        sprSchBP_Sheet1.Cells[130, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.Section44BBD);
        sprSchBP_Sheet1.Cells[98, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.FirstSchTActOther);
        sprSchBP_Sheet1.Cells[99, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec
            .DeemedProfitBusUs.TotDeemedProfitBusUs);
        // As in the earlier Text block, these lines are written as text of the parsed number. Row
        // 107 is filled before rows 101 to 106.
        sprSchBP_Sheet1.Cells[100, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec));
        sprSchBP_Sheet1.Cells[107, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C));
        sprSchBP_Sheet1.Cells[101, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7));
        sprSchBP_Sheet1.Cells[102, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A));
        sprSchBP_Sheet1.Cells[103, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1));
        sprSchBP_Sheet1.Cells[104, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A));
        sprSchBP_Sheet1.Cells[105, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8));
        sprSchBP_Sheet1.Cells[106, (int)num].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP
            .BusinessIncOthThanSpec
            .IncomeOtherThanRule));
        sprSchBP_Sheet1.Cells[108, (int)num].Text =
            Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri));
        // SpecBusinessInc fields fill rows 110 to 113 and IncSpecifiedBusiness fields fill rows
        // 115 to 120, so both objects must be present.
        sprSchBP_Sheet1.Cells[110, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
        sprSchBP_Sheet1.Cells[111, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
        sprSchBP_Sheet1.Cells[112, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA);
        sprSchBP_Sheet1.Cells[113, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);
        sprSchBP_Sheet1.Cells[115, (int)num].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness
            .NetPLFrmSpecifiedBus);
        sprSchBP_Sheet1.Cells[116, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA);
        sprSchBP_Sheet1.Cells[117, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD);
        sprSchBP_Sheet1.Cells[118, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness);
        sprSchBP_Sheet1.Cells[119, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD1);
        sprSchBP_Sheet1.Cells[120, (int)num].Value =
            Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal);
        // Every entry of DedUs35ADSubSec5Dtls writes to the same cell [121,5], so after the loop
        // the cell holds the last entry's text; entries "A" then "B" leave "B". A null list leaves
        // the cell unchanged.
        if (!Information.IsNothing(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls))
            foreach (var dedUs35ADSubSec5DtlsJson in ITR6.CorpScheduleBP.IncSpecifiedBusiness
                         .DedUs35ADSubSec5Dtls)
                sprSchBP_Sheet1.Cells[121, (int)num].Text = dedUs35ADSubSec5DtlsJson.DedUs35ADSubSec5;
        // The net total is converted with Conversions.ToString alone, without Conversion.Val, so
        // the text box shows the JSON value's own string form.
        txtNetTotalFromBP.Text = Conversions.ToString(ITR6.CorpScheduleBP.IncChrgUnHdProftGain);
        // In the set-off grid, column 2 takes the income under the head, column 3 the loss set off
        // and column 4 the income left after set-off, with one line per row from 3 to 9. Row 3
        // fills only column 3. These values are copied as text without Conversion.Val.
        sprBPSetOff_Sheet1.Cells[3, 3].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);
        sprBPSetOff_Sheet1.Cells[4, 2].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
        sprBPSetOff_Sheet1.Cells[4, 3].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
        sprBPSetOff_Sheet1.Cells[4, 4].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);
        sprBPSetOff_Sheet1.Cells[5, 2].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
        sprBPSetOff_Sheet1.Cells[5, 3].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
        sprBPSetOff_Sheet1.Cells[5, 4].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);
        sprBPSetOff_Sheet1.Cells[6, 2].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.IncOfCurYrUnderThatHead);
        sprBPSetOff_Sheet1.Cells[6, 3].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.BusLossSetoff);
        sprBPSetOff_Sheet1.Cells[6, 4].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.IncOfCurYrAfterSetOff);
        // The IncmForeignCompRule10TIA line in row 7 is optional. When it is absent, its three
        // cells are not touched and keep any earlier contents.
        if (!Information.IsNothing(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA))
        {
            sprBPSetOff_Sheet1.Cells[7, 2].Text =
                Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA
                    .IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[7, 3].Text =
                Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA
                    .BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[7, 4].Text =
                Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA
                    .IncOfCurYrAfterSetOff);
        }

        // Rows 8 and 9 take the totals from the JSON and are not derived here from rows 3 to 7.
        sprBPSetOff_Sheet1.Cells[8, 3].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);
        sprBPSetOff_Sheet1.Cells[9, 3].Text =
            Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);
        // Called last, with null sender and event arguments, so that sprSchBP_Change runs once
        // over the fully loaded sheet. It must not rely on its arguments, and moving this call
        // earlier would let it see a half-filled sheet.
        sprSchBP_Change(null, null);
    }
}
