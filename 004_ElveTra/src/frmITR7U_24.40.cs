/*
 * Builds the business-and-profession schedule of an ITR7 return object from the form's grids and
 * data tables. GenerateScheduleBP replaces ITR7.CorpScheduleBP with a new object tree. It fills
 * most numbers from fixed rows of one column of sprSchBP_Sheet1, and fills labelled rows of
 * dtBP_IncCredited, dtBP_Exempt and dtBP_Expendebited into named fields by text match. It finishes
 * with set-off figures from fixed cells of sprBPSetOff_Sheet1. The grids and tables must already
 * hold the user's figures before the call, since nothing here recalculates or checks totals. The
 * loop counter i is not declared in the method, so it is a member shared with the rest of the form
 * class and is left changed after the call.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf.Graphics;
using BriteRex.API21;


namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes through the ref parameter, so the caller's ITR7 object gets the new
        /// CorpScheduleBP. Every nested object is created again on each call, so values from an
        /// earlier run are dropped rather than merged.
        /// </summary>
        private void GenerateScheduleBP(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {

            // Column index in sprSchBP_Sheet1 that holds every schedule amount read below. Each
            // Cells[row, MyColm] lookup uses it, so moving the amount column means changing only
            // this value.
            int MyColm = 4;

            // Creating a new schedule object here is what discards any earlier CorpScheduleBP,
            // including lists filled by a previous call.
            ITR7.CorpScheduleBP = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson();
            // Val reads the leading numeric part of the cell and skips spaces, so "1 250abc" gives
            // 1250 and empty text gives 0. The double is turned into a string and then converted
            // to long, which rounds it to a whole amount.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[2, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[3, MyColm].Value))));
            // Must exist before the loop below, because each matched row assigns straight into
            // this object's properties.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.SchBpHeadsIncTypeJson();
            // With rows present, only heads whose label is found get a value. With no rows, the
            // else branch writes explicit zeros instead.
            if (dtBP_IncCredited.Rows.Count > 0)
            {
                int loopTo = dtBP_IncCredited.Rows.Count - 1;
                // Resets the shared member i, because it may still hold a value from other code in
                // the form.
                i = 0;
                for (; i <= loopTo; i++)
                {
                    string mystr;
                    mystr = dtBP_IncCredited.Rows[i]["Col1"].ToString();
                    // A binary CompareString is an exact, case-sensitive match, so "house
                    // property" or a trailing space matches nothing and the row is silently
                    // skipped. If a label appears twice, the later row overwrites the earlier
                    // amount instead of adding to it.
                    if (Operators.CompareString(mystr, "House Property", TextCompare: false) == 0)
                    {
                        // Math.Round with no mode rounds half to even, so an amount of 2.5 becomes
                        // 2 and 3.5 becomes 4 before the cast to long.
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(mystr, "Capital Gains", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(mystr, "Other Sources", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(mystr, "Dividend", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(mystr, "OtherThan Dividend", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(mystr, "US 115BBH net of  Cost of Acquisition", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH = (long)Math.Round(Conversion.Val(dtBP_IncCredited.Rows[i]["Col2"].ToString()));
                    }
                }
            }
            else
            {
                // Only these five heads are zeroed when the table is empty. UnderSec115BBH keeps
                // whatever default the new object gives it.
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend = 0L;

            }

            // Rows of the grid are read by fixed position. Row 4 and row 6 are not read here, so
            // inserting or removing a grid row shifts every mapping below.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[5, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[8, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson();
            // Set before the table is checked, so the dividend name is present even when no
            // dividend row exists. The amount then keeps its default.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
            if (dtBP_Exempt.Rows.Count > 0)
            {
                int loopTo1 = dtBP_Exempt.Rows.Count - 1;
                for (int j = 0; j <= loopTo1; j++)
                {
                    // Contains is a case-sensitive substring test, so any label holding "Dividend"
                    // lands here. Several such rows overwrite one another: rows of 100 then 50
                    // leave OperatingDividendAmt at 50, not 150.
                    if (dtBP_Exempt.Rows[j]["Col1"].ToString().Contains("Dividend"))
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName = "Dividend";
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt = (long)Math.Round(Conversion.Val(dtBP_Exempt.Rows[j]["Col2"].ToString()));
                    }
                    else
                    {
                        // The list is created lazily, so it stays null when every exempt row is a
                        // dividend row or the table is empty.
                        if (ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls == null)
                        {
                            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon>();
                        }
                        var OtherExmptIncDtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.IncCredPLJson.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon();
                        // Only the name is trimmed. The amount goes through Val, which ignores
                        // spaces anyway.
                        OtherExmptIncDtls.OperatingRevenueName = Strings.Trim(dtBP_Exempt.Rows[j]["Col1"].ToString());
                        // The amount is rounded half to even, as for the credited heads, so 10.5
                        // becomes 10.
                        OtherExmptIncDtls.OperatingRevenueAmt = (long)Math.Round(Conversion.Val(dtBP_Exempt.Rows[j]["Col2"].ToString()));
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls.Add(OtherExmptIncDtls);
                    }
                }
            }

            // OthExempInc and TotExempInc come from the grid, not from adding up the dtBP_Exempt
            // rows above. The two sources are never cross-checked.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[9, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[10, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[11, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.SchBpHeadsIncTypeExpenseJson();
            // Same label-matching pattern as the income table, with case-sensitive exact matches,
            // skipped unknown labels and later duplicates overwriting earlier ones. The 115BBH
            // label here reads "other than Cost of Acquisition", unlike the income table's label.
            if (dtBP_Expendebited.Rows.Count > 0)
            {
                int loopTo2 = dtBP_Expendebited.Rows.Count - 1;
                // Resets the shared counter i again, since the previous loop left it one past the
                // last income row.
                i = 0;
                for (; i <= loopTo2; i++)
                {
                    string mystr;
                    mystr = dtBP_Expendebited.Rows[i]["Col1"].ToString();
                    if (Operators.CompareString(mystr, "House Property", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(mystr, "Capital Gains", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(mystr, "Other Sources", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                    }
                    else if (Operators.CompareString(mystr, "US 115BBH other than Cost of Acquisition", TextCompare: false) == 0)
                    {
                        ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.UnderSec115BBH = (long)Math.Round(Conversion.Val(dtBP_Expendebited.Rows[i]["Col2"].ToString()));
                    }
                }
            }
            else
            {
                // Only three heads are zeroed when the expense table is empty. UnderSec115BBH is
                // not assigned on this path.
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.HouseProperty = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.CapitalGains = 0L;
                ITR7.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadsInc.OtherSources = 0L;
            }
            // Row 12 is not read, so row 13 holds the expense total and row 14 the adjusted
            // profit.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[13, MyColm].Value))));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[14, MyColm].Value))));
            // From here the cell object goes straight to Val and Math.Round, with no string round
            // trip. Half values round to even, so 7.5 gives 8 and 6.5 gives 6.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[15, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.DepreciationAllowITAct32Json();
            // Row 16 is skipped. Rows 17 and 18 feed the two depreciation parts and row 19 their
            // total, copied as shown rather than summed here.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[17, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[18, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[19, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[20, MyColm].Value)));
            // Rows 21 to 31 map one-to-one, in order, onto the disallowance and deemed-income
            // fields, so the grid's row order must match this sequence.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[21, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[22, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[23, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[24, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[25, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[26, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41 = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[27, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Total33ABto35ABB = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[29, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[32, MyColm].Value)));
            // Row 33 feeds DeductUs32_1_iii. Row 34 is not read, and the deduction fields continue
            // from row 35.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[33, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[35, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[36, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[37, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[38, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[39, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[40, MyColm].Value)));
            // Rows 41 and 42 hold the deduction total and the profit after adjustments, taken from
            // the grid as entered.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[41, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[42, MyColm].Value)));
            // Rows 43 to 45 are not read. Only the 44AE amount and the deemed-profit total are
            // filled in this object.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusinessIncOthThanSpecJson.DeemedProfitBusUsJson();
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[46, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[47, MyColm].Value)));
            // Rows 48 and 49 give the final net figures for this part of the schedule. Row 50 is
            // skipped before the next section starts at row 51.
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[48, MyColm].Value)));
            ITR7.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[49, MyColm].Value)));

            // A separate object filled from the four consecutive rows 51 to 54.
            ITR7.CorpScheduleBP.SpecBusinessInc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.SpecBusinessIncJson();
            ITR7.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[51, MyColm].Value)));
            ITR7.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[52, MyColm].Value)));
            ITR7.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[53, MyColm].Value)));
            ITR7.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[54, MyColm].Value)));
            // Filled from rows 56 to 61 in order. Row 55 is skipped, just as row 50 is.
            ITR7.CorpScheduleBP.IncSpecifiedBusiness = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson();
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[56, MyColm].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[57, MyColm].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[58, MyColm].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[59, MyColm].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[60, MyColm].Value)));
            ITR7.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[61, MyColm].Value)));
            // Tests the cell's displayed Text, not its Value. A blank cell leaves
            // DedUs35ADSubSec5Dtls null, and a filled one yields a list of exactly one entry.
            if (Operators.CompareString(sprSchBP_Sheet1.Cells[62, MyColm].Text, "", TextCompare: false) != 0)
            {
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson>();
                var DedUs35ADSubSec5Dtls = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.IncSpecifiedBusinessJson.DedUs35ADSubSec5DtlsJson();
                // Stored as text from the cell's Value, not parsed through Val, so whatever was
                // entered is kept as is.
                DedUs35ADSubSec5Dtls.DedUs35ADSubSec5 = Conversions.ToString(sprSchBP_Sheet1.Cells[62, MyColm].Value);
                ITR7.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls.Add(DedUs35ADSubSec5Dtls);
            }
            // Row 63 is the last row read from sprSchBP_Sheet1.
            ITR7.CorpScheduleBP.IncChrgUnHdProftGain = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[63, MyColm].Value)));
            // The set-off figures come from a second grid, sprBPSetOff_Sheet1, using explicit row
            // and column pairs instead of MyColm.
            ITR7.CorpScheduleBP.BusSetoffCurrYr = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon();
            // Row 3 is read only in column 3.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[3, 3].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon.SpeculativeIncJSon();
            // For both row 4 and row 5, columns 2, 3 and 4 map in that order to income under the
            // head, loss set off, and income after set-off.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 2].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 3].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[4, 4].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.CorpScheduleBPJson.BusSetoffCurrYrJSon.SpecifiedIncJSon();
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[5, 2].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[5, 3].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[5, 4].Value)));
            // Rows 6 and 7 are read only in column 3, like row 3, for the total set off and the
            // loss still remaining.
            ITR7.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[6, 3].Value)));
            ITR7.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBPSetOff_Sheet1.Cells[7, 3].Value)));

        }

    }
}
