/*
 * Fills the ITR-5 business-income schedule on this form from a return object that has already been
 * parsed. ImportScheduleBP reads the nested CorpScheduleBP sections in one pass. It writes each
 * amount as text into a fixed row of column 5 of sprSchBP_Sheet1, so the grid's row layout, not
 * the JSON order, decides where each value lands. Detail items become new rows in the
 * dtBP_IncCredited and dtBP_Exempt tables, and each row is stamped with the assessee number and
 * assessment year held in TPITRMod1. It ends by filling txtNetTotalFromBP and the current-year
 * loss set-off cells of sprBPSetOff_Sheet1.
 */
using System;
using System.Data;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using ITR5_26MainJson = BriteRex.API21.ITR5_26MainJson;
using Newtonsoft.Json;

using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR5_26
    {
        /// <summary>
        /// ITR5 is only read here and never reassigned. CorpScheduleBP, BusinessIncOthThanSpec and
        /// every nested object not tested with Information.IsNothing are dereferenced directly. A
        /// null section, such as a missing DeemedProfitBusUs, therefore raises a
        /// NullReferenceException partway through, after the earlier cells and table rows have
        /// already been written. The tables are appended to and never cleared here, so a second
        /// call on the same form adds the same detail rows again.
        /// </summary>
        private void ImportScheduleBP(ref ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            // This is the column index used by every write into sprSchBP_Sheet1; only the row
            // index changes from line to line. Changing this value moves the whole schedule import
            // to another column of the grid.
            short shtPcount = 5;

            // Each amount goes through Conversion.Val and then Convert.ToString. Val reads the
            // leading number of the value and returns a double: "250000" shows as 250000, "12.50"
            // as 12.5, and text that does not start with a number as 0. Val stops at the first
            // character it cannot read, so "1,500" becomes 1. Convert.ToString then formats that
            // double using the current culture.
            sprSchBP_Sheet1.Cells[1, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL));
            sprSchBP_Sheet1.Cells[2, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus));
            sprSchBP_Sheet1.Cells[3, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus));
            sprSchBP_Sheet1.Cells[4, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty));
            sprSchBP_Sheet1.Cells[5, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains));
            sprSchBP_Sheet1.Cells[6, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources));
            // dr is reused for both detail rows below. Each NewRow call creates a fresh row, so
            // the two added rows share no data.
            DataRow dr;
            // The dividend split of other-source income is stored as detail rows, not grid cells.
            // Only a null check guards it, so a row is added whenever the field is present, even
            // when its amount is zero.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
            {
                dr = dtBP_IncCredited.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                // Both detail rows copy their Description from the Tag of cell [6, 4], on the
                // other-sources row filled just above. They take whatever that tag holds at the
                // moment of the call.
                dr["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                dr["Col1"] = "Dividend Income";
                // Col2 receives the JSON value itself, not the Val-converted number used for the
                // grid cells. The DataRow converts it to the column's type, or throws if it
                // cannot.
                dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                dr["ITRType"] = "ITR-5";
                dtBP_IncCredited.Rows.Add(dr);
            }
            // This check is independent of the dividend check above, so zero, one or two rows may
            // be added to dtBP_IncCredited.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
            {
                dr = dtBP_IncCredited.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                dr["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                dr["Col1"] = "Other than Dividend Income";
                dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                dr["ITRType"] = "ITR-5";
                dtBP_IncCredited.Rows.Add(dr);
            }
            // Rows 7 to 9 come from the same other-head credits object as rows 4 to 6. The
            // dividend detail rows added between them go to the table only and take up no grid
            // row.
            sprSchBP_Sheet1.Cells[7, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF));
            sprSchBP_Sheet1.Cells[8, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG));
            sprSchBP_Sheet1.Cells[9, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH));
            sprSchBP_Sheet1.Cells[10, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD));
            sprSchBP_Sheet1.Cells[11, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA));
            sprSchBP_Sheet1.Cells[12, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE));
            sprSchBP_Sheet1.Cells[13, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B));
            sprSchBP_Sheet1.Cells[14, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB));
            sprSchBP_Sheet1.Cells[15, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA));
            // Grid rows do not follow JSON order. Sections 44BBC and 44BBD go to rows 125 and 127,
            // far below the neighbouring rows 10 to 15. Row 18 follows them, and rows 16, 17 and
            // 19 are not written by this method.
            sprSchBP_Sheet1.Cells[125, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBC));
            sprSchBP_Sheet1.Cells[127, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBD));
            sprSchBP_Sheet1.Cells[18, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA));
            sprSchBP_Sheet1.Cells[20, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B));
            sprSchBP_Sheet1.Cells[21, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B));
            // The activity total lands in row 28, below its five parts in rows 23 to 27, which are
            // written next. Each write targets its own cell, so the order of these writes does not
            // change the result.
            sprSchBP_Sheet1.Cells[28, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd));
            sprSchBP_Sheet1.Cells[23, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7));
            sprSchBP_Sheet1.Cells[24, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A));
            sprSchBP_Sheet1.Cells[25, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1));
            sprSchBP_Sheet1.Cells[26, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A));
            sprSchBP_Sheet1.Cells[27, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8));
            sprSchBP_Sheet1.Cells[30, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc));
            sprSchBP_Sheet1.Cells[31, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc));
            // dr1 plays the same role for dtBP_Exempt that dr plays for dtBP_IncCredited.
            DataRow dr1;
            // The exempt income detail object is optional. When it is absent, no exempt rows are
            // added, but rows 32 and 33 below are still filled from IncCredPL.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
            {
                // The single operating dividend entry is stored only if it is present and its Val
                // is above 0, so "0", "-5" or text that is not a number adds nothing. The list
                // entries further down have no such filter and are stored even when their amount
                // is zero.
                if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0)
                {
                    dr1 = dtBP_Exempt.NewRow();
                    dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr1["AY"] = TPITRMod1.strAY;
                    // Exempt rows take their Description from the Tag of cell [31, 3], which is
                    // column 3 rather than the column 4 used by the dividend rows.
                    dr1["Description"] = sprSchBP_Sheet1.Cells[31, 3].Tag;
                    dr1["Col1"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                    // This stores the raw field, while list entries below pass through Val first.
                    // The two kinds of row may therefore hand Col2 different source types.
                    dr1["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                    dr1["ITRType"] = "ITR-5";
                    dtBP_Exempt.Rows.Add(dr1);
                }
                // Each list element becomes one row, in list order. An empty list adds nothing,
                // and repeated names produce repeated rows.
                if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
                {
                    foreach (ITR5_26MainJson.ITRJson.ITR5Json.CorpScheduleBPJson.IncCredPLJSon.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon value in ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                    {
                        dr1 = dtBP_Exempt.NewRow();
                        dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr1["AY"] = TPITRMod1.strAY;
                        dr1["Description"] = sprSchBP_Sheet1.Cells[31, 3].Tag;
                        dr1["Col1"] = value.OperatingRevenueName;
                        // Here Val converts the amount first: "75000.00" stores 75000, and an
                        // amount that is not a number stores 0 instead of failing the row.
                        dr1["Col2"] = Conversion.Val(value.OperatingRevenueAmt);
                        dr1["ITRType"] = "ITR-5";
                        dtBP_Exempt.Rows.Add(dr1);
                    }
                }
            }
            // Rows 32 and 33 are copied exactly as given. The code does not compare them with the
            // exempt rows just added to dtBP_Exempt.
            sprSchBP_Sheet1.Cells[32, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc));
            sprSchBP_Sheet1.Cells[33, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc));
            sprSchBP_Sheet1.Cells[34, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus));
            // Row 129 is another out-of-sequence slot, like rows 125 to 128.
            sprSchBP_Sheet1.Cells[129, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPLNotChargable));
            // Rows 35 to 40 take the same six other-head fields as rows 4 to 9, read here from the
            // debit-side object ExpDebToPLOthHeadDtls.
            sprSchBP_Sheet1.Cells[35, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty));
            sprSchBP_Sheet1.Cells[36, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains));
            sprSchBP_Sheet1.Cells[37, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources));
            sprSchBP_Sheet1.Cells[38, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF));
            sprSchBP_Sheet1.Cells[39, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG));
            sprSchBP_Sheet1.Cells[40, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBH));
            sprSchBP_Sheet1.Cells[41, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc));
            sprSchBP_Sheet1.Cells[42, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A));
            sprSchBP_Sheet1.Cells[43, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL));
            sprSchBP_Sheet1.Cells[44, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus));
            sprSchBP_Sheet1.Cells[45, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct));
            // The 32(1)(ii) field goes to row 47 and the 32(1)(i) field to row 48, with their
            // total in row 49. Row 46 is not written.
            sprSchBP_Sheet1.Cells[47, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii));
            sprSchBP_Sheet1.Cells[48, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i));
            sprSchBP_Sheet1.Cells[49, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct));
            sprSchBP_Sheet1.Cells[50, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc));
            sprSchBP_Sheet1.Cells[51, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36));
            sprSchBP_Sheet1.Cells[52, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37));
            sprSchBP_Sheet1.Cells[53, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40));
            sprSchBP_Sheet1.Cells[54, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A));
            sprSchBP_Sheet1.Cells[55, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B));
            sprSchBP_Sheet1.Cells[56, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct));
            sprSchBP_Sheet1.Cells[57, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41));
            // DeemIncUs3380HHD80IA goes to row 70, between the writes to rows 57 and 58. Rows 68
            // and 69 take the 80HHD and 80IA fields separately.
            sprSchBP_Sheet1.Cells[70, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA));
            sprSchBP_Sheet1.Cells[58, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC));
            sprSchBP_Sheet1.Cells[59, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD));
            sprSchBP_Sheet1.Cells[60, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB));
            sprSchBP_Sheet1.Cells[61, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA));
            sprSchBP_Sheet1.Cells[62, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA));
            sprSchBP_Sheet1.Cells[63, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB));
            sprSchBP_Sheet1.Cells[64, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC));
            sprSchBP_Sheet1.Cells[65, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A));
            sprSchBP_Sheet1.Cells[66, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AC));
            sprSchBP_Sheet1.Cells[67, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A));
            sprSchBP_Sheet1.Cells[68, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD));
            sprSchBP_Sheet1.Cells[69, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA));
            sprSchBP_Sheet1.Cells[71, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA));
            sprSchBP_Sheet1.Cells[72, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DB));
            // AnyOthIncNotInclInExpDisallowPL goes to row 78, ahead of rows 73 to 77, which are
            // written next.
            sprSchBP_Sheet1.Cells[78, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL));
            sprSchBP_Sheet1.Cells[73, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL));
            sprSchBP_Sheet1.Cells[74, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL));
            sprSchBP_Sheet1.Cells[75, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL));
            sprSchBP_Sheet1.Cells[76, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL));
            sprSchBP_Sheet1.Cells[77, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL));
            sprSchBP_Sheet1.Cells[79, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj));
            sprSchBP_Sheet1.Cells[80, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc));
            // Row 82 is skipped, and the deduction block continues in rows 83 to 88.
            sprSchBP_Sheet1.Cells[81, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii));
            sprSchBP_Sheet1.Cells[83, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt));
            sprSchBP_Sheet1.Cells[84, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow));
            sprSchBP_Sheet1.Cells[85, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow));
            sprSchBP_Sheet1.Cells[86, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct));
            sprSchBP_Sheet1.Cells[87, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj));
            sprSchBP_Sheet1.Cells[88, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts));
            sprSchBP_Sheet1.Cells[89, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec));
            // The deemed-profit rows 91 to 96 take the same section fields as rows 10 to 15. The
            // 44BBC and 44BBD fields again jump out of sequence, to rows 126 and 128, alternating
            // with rows 125 and 127.
            sprSchBP_Sheet1.Cells[91, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD));
            sprSchBP_Sheet1.Cells[92, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA));
            sprSchBP_Sheet1.Cells[93, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE));
            sprSchBP_Sheet1.Cells[94, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B));
            sprSchBP_Sheet1.Cells[95, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB));
            sprSchBP_Sheet1.Cells[96, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA));
            sprSchBP_Sheet1.Cells[126, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBC));
            sprSchBP_Sheet1.Cells[128, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBD));
            sprSchBP_Sheet1.Cells[99, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA));
            sprSchBP_Sheet1.Cells[101, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther));
            sprSchBP_Sheet1.Cells[102, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs));
            sprSchBP_Sheet1.Cells[103, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec));
            // NetPLBusOthThanSpec7A7B7C goes to row 110, after rows 104 to 109, which are written
            // next.
            sprSchBP_Sheet1.Cells[110, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C));
            sprSchBP_Sheet1.Cells[104, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7));
            sprSchBP_Sheet1.Cells[105, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A));
            sprSchBP_Sheet1.Cells[106, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1));
            sprSchBP_Sheet1.Cells[107, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A));
            sprSchBP_Sheet1.Cells[108, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8));
            sprSchBP_Sheet1.Cells[109, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule));
            sprSchBP_Sheet1.Cells[111, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri));
            // Speculative business fills rows 113 to 116 and specified business fills rows 118 to
            // 123. Rows 112 and 117 are not written.
            sprSchBP_Sheet1.Cells[113, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus));
            sprSchBP_Sheet1.Cells[114, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DB));
            sprSchBP_Sheet1.Cells[115, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DB));
            sprSchBP_Sheet1.Cells[116, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus));
            sprSchBP_Sheet1.Cells[118, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus));
            sprSchBP_Sheet1.Cells[119, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DB));
            sprSchBP_Sheet1.Cells[120, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DBOTDedSec35AD));
            sprSchBP_Sheet1.Cells[121, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness));
            sprSchBP_Sheet1.Cells[122, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD));
            sprSchBP_Sheet1.Cells[123, shtPcount].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal));
            // Every element writes the same cell [124, 5], through Value rather than Text and
            // without Val. After the loop, the cell holds the last element's amount; an absent or
            // empty list leaves the cell unchanged.
            if (!Information.IsNothing(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls))
            {
                foreach (ITR5_26MainJson.ITRJson.ITR5Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson DedUs35ADSubSec5 in ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)
                {
                    sprSchBP_Sheet1.Cells[124, shtPcount].Value = DedUs35ADSubSec5.DedUs35ADSubSec5;
                }
            }
            // The head total goes to the text box through the same Val and ToString conversion
            // used for the grid cells.
            txtNetTotalFromBP.Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncChrgUnHdProftGain));
            // The set-off grid uses fixed cells. In rows 4 and 5 (speculative and specified
            // income), column 2 holds income under the head, column 3 the business loss set off,
            // and column 4 what remains. Every value is copied, none is computed, so column 2
            // minus column 3 equals column 4 only if the source data says so.
            sprBPSetOff_Sheet1.Cells[3, 3].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss));
            sprBPSetOff_Sheet1.Cells[4, 2].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead));
            sprBPSetOff_Sheet1.Cells[4, 3].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff));
            sprBPSetOff_Sheet1.Cells[4, 4].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff));
            sprBPSetOff_Sheet1.Cells[5, 2].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead));
            sprBPSetOff_Sheet1.Cells[5, 3].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff));
            sprBPSetOff_Sheet1.Cells[5, 4].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff));
            // The two totals fill only column 4 of rows 7 and 8.
            sprBPSetOff_Sheet1.Cells[7, 4].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus));
            sprBPSetOff_Sheet1.Cells[8, 4].Text = Convert.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus));
        }
    }
}
