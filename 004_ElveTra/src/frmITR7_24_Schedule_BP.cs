/*
 * Builds the corporate business-and-profession schedule of an ITR7 return object from data already
 * on the form. The sources are the grid sprSchBP_Sheet1, read down column 4; three DataTables of
 * label/amount rows for income credited, exempt income and expenses debited; and a second grid,
 * sprBPSetOff_Sheet1, for set-off. GenerateScheduleBP replaces ITR7.CorpScheduleBP with a new
 * object, then fills it section by section, creating each nested JSON object just before its
 * fields are assigned. Every amount is parsed with the Visual Basic Val function and rounded to a
 * whole long, so blank or text-only values become 0. Nothing is recomputed here; totals are copied
 * from the grids as they already stand, so the grids and tables must be filled before the call.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR7_24MainJson;

namespace ElveTra
{
    public partial class frmITR7_24
    {
        /// <summary>
        /// Fills ITR7 in place through the ref parameter, and any CorpScheduleBP the caller already
        /// had is dropped because a fresh one is assigned first. Reads the form members
        /// sprSchBP_Sheet1, sprBPSetOff_Sheet1, dtBP_IncCredited, dtBP_Exempt and
        /// dtBP_Expendebited, and also writes the form member i used as a loop counter.
        /// </summary>
        private void GenerateScheduleBP(ref ITR7Json ITR7)
        {
            // k fixes the grid column that holds the amounts, since every sprSchBP_Sheet1 read
            // below uses Cells[row, k]. Row numbers are hard-wired per field, so inserting a row
            // in the grid shifts every later mapping.
            int k = 4;
            // Each nested object is created before its first field is assigned, because assigning
            // through an object not yet created would throw NullReferenceException. Keep these
            // constructor lines ahead of their fields when reordering.
            ITR7.CorpScheduleBP = new ITR7Json.CorpScheduleBPJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson();
            // Val reads the leading number of the cell text and stops at the first character it
            // cannot parse, so "1,234" gives 1 and "" gives 0. The double is turned back into a
            // string and converted with Conversions.ToLong, which rounds half to even: 2.5 becomes
            // 2 and 3.5 becomes 4.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[2, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[3, k].Value)));

            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.SchBpHeadsIncTypeJson();

            // With at least one row, each row's Col1 label picks the target field and Col2
            // supplies the amount. With no rows, the else branch writes zero explicitly.
            if (dtBP_IncCredited.Rows.Count > 0)
            {
                // The counter i is not declared in this method, so this loop writes a member of
                // the form and leaves it equal to the row count when it ends.
                for (i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i++)
                {
                    string Particular = dtBP_IncCredited.Rows[i]["Col1"].ToString();

                    // Labels must match exactly, case and spacing included; the 115BBH label has
                    // two spaces before "Cost". A label with no matching case is skipped silently.
                    // If two rows carry the same label, the later row's amount overwrites the
                    // earlier one.
                    switch (Particular)
                    {
                        case "House Property":
                            // Col2 is read as text, parsed by Val and rounded by Math.Round, which
                            // also rounds half to even, so "10.5" stores 10.
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                            break;
                        case "Capital Gains":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                            break;
                        case "Other Sources":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                            break;
                        case "Dividend":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                            break;
                        case "OtherThan Dividend":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                            break;
                        case "US 115BBH net of  Cost of Acquisition":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString())));
                            break;

                    }
                }
            }
            else
            {
                // Five fields are zeroed here; UnderSec115BBH is not assigned in this branch and
                // keeps whatever the newly created object starts with.
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = 0;
            }
            // Grid row 4 is not read; reading resumes at row 5 after the per-head amounts taken
            // from dtBP_IncCredited.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[5, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[7, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[8, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson();

            // The dividend name is set before any row is examined, so it is present even when no
            // exempt row mentions a dividend. The amount is only set by a matching row.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
            if (dtBP_Exempt.Rows.Count > 0)
            {
                for (int i = 0; i <= dtBP_Exempt.Rows.Count - 1; i++)
                {
                    // Contains is a case-sensitive substring test, so "Dividend income" matches
                    // but "dividend" does not. If several rows match, the last one's amount wins,
                    // and none of them is added to the list below.
                    if (dtBP_Exempt.Rows[i]["Col1"].ToString().Contains("Dividend"))
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_Exempt.Rows[i]["Col2"].ToString())));
                    }
                    else
                    {
                        // The list is created only on the first non-dividend row. It stays null
                        // when every row is a dividend row or the table is empty.
                        if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls == null)
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls = new List<ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon>();
                        ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon Val1 = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon();
                        // Strings.Trim removes leading and trailing spaces from the label before
                        // it is stored as the revenue name.
                        Val1.OperatingRevenueName = Microsoft.VisualBasic.Strings.Trim(dtBP_Exempt.Rows[i]["Col1"].ToString());
                        Val1.OperatingRevenueAmt = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_Exempt.Rows[i]["Col2"].ToString())));
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls.Add(Val1);
                    }
                }
            }
            // OthExempInc and TotExempInc come straight from grid rows 9 and 10 rather than being
            // summed from dtBP_Exempt. They agree with the detail list only if the grid already
            // does.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[9, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[10, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.SchBpHeadsIncTypeExpenseJson();

            // Uses the same label dispatch as the income loop, now over expenses. There is no
            // dividend case here, and the 115BBH label reads "other than Cost of Acquisition" with
            // single spacing.
            if (dtBP_Expendebited.Rows.Count > 0)
            {
                // Again uses the form's i member, overwriting the value left by the first loop.
                for (i = 0; i <= dtBP_Expendebited.Rows.Count - 1; i++)
                {
                    string Particular = dtBP_Expendebited.Rows[i]["Col1"].ToString();

                    switch (Particular)
                    {
                        case "House Property":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString())));
                            break;
                        case "Capital Gains":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString())));
                            break;
                        case "Other Sources":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString())));
                            break;
                        case "US 115BBH other than Cost of Acquisition":
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH = Convert.ToInt64(Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString())));
                            break;
                    }

                }
            }
            else
            {
                // Only three fields are zeroed for an empty expense table; UnderSec115BBH is left
                // as created.
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = 0;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = 0;
            }

            // Grid row 12 is skipped; reading resumes at row 13 after the expense heads.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, k].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[14, k].Value)));
            // From here on, values go through Convert.ToString and Math.Round instead of
            // Conversions.ToLong. Convert.ToString of a null cell value gives an empty string,
            // which Val parses as 0, and both routes round half to even.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[15, k].Value))));
            // Row 16 is not read. Rows 17 and 18 are read in that order, into clause ii first and
            // then clause i.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32 = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.DepreciationAllowITAct32Json();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[17, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[18, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[19, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[20, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36 = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[21, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37 = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[22, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40 = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[23, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[24, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[25, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[26, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41 = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[27, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[28, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[29, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[30, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[31, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[32, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[33, k].Value))));
            // Row 34 is not read, so Amt32AC comes from row 35.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[35, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[36, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[37, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[38, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[39, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[40, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[41, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[42, k].Value))));
            // Rows 43 to 45 are not read; the deemed-profit section starts at row 46.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs = new ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.DeemedProfitBusUsJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[46, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[47, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[48, k].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[49, k].Value))));

            // The speculative section reads rows 51 to 54 and the specified section reads rows 56
            // to 61. Rows 50 and 55 are skipped.
            ITR7.CorpScheduleBP.SpecBusinessInc = new ITR7Json.CorpScheduleBPJson.SpecBusinessIncJson();
            ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[51, k].Value))));
            ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[52, k].Value))));
            ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[53, k].Value))));
            ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[54, k].Value))));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness = new ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson();
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[56, k].Value))));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[57, k].Value))));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[58, k].Value))));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[59, k].Value))));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[60, k].Value))));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[61, k].Value))));

            // Text is the displayed string of the cell. Only when it is non-empty is a one-element
            // list built; otherwise DedUs35ADSubSec5Dtls stays unset.
            if (sprSchBP_Sheet1.Cells[62, k].Text != "")
            {
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls = new List<ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson>();
                ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson Val1 = new ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson();
                // The stored value is the cell's Value converted to a string, not the displayed
                // Text tested above, so display formatting is not carried into it.
                Val1.DedUs35ADSubSec5 = Convert.ToString(sprSchBP_Sheet1.Cells[62, k].Value);
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls.Add(Val1);
            }

            // Row 63 is copied as the final figure for the head, not computed from the sections
            // above.
            ITR7.CorpScheduleBP.IncChrgUnHdProftGain = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprSchBP_Sheet1.Cells[63, k].Value))));
            ITR7.CorpScheduleBP.BusSetoffCurrYr = new ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon();
            // The set-off figures come from fixed cells of the second grid. Row 3 column 3 holds
            // the loss being set off, rows 4 and 5 hold speculative and specified income, and rows
            // 6 and 7 in column 3 hold the total set off and the loss remaining.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[3, 3].Value))));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc = new ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon.SpeculativeIncJSon();
            // In each income row, column 2 feeds IncOfCurYrUnderThatHead, column 3 feeds
            // BusLossSetoff and column 4 feeds IncOfCurYrAfterSetOff. For example, grid values
            // 500, 200 and 300 in row 4 land in these three speculative fields in that order.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[4, 2].Value))));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[4, 3].Value))));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[4, 4].Value))));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc = new ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon.SpecifiedIncJSon();
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[5, 2].Value))));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[5, 3].Value))));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value))));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[6, 3].Value))));
            // This is the last assignment; the method returns nothing, and the caller sees the
            // filled schedule through the ref parameter.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus = Convert.ToInt64(Math.Round(Conversion.Val(Convert.ToString(sprBPSetOff_Sheet1.Cells[7, 3].Value))));
        }
    }
}
