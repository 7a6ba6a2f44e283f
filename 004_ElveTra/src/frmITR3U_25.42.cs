/*
 * Copies the business-and-profession schedule from an already parsed ITR-3 return object into the
 * form's controls. Most scalar amounts become text in column 5 of the main schedule grid, each at
 * a fixed row. Repeating detail items go to two DataTables instead: income credited from
 * dividends, and exempt income. Each of those rows is stamped with the assessee number and
 * assessment year held in TPITRMod1. The closing current-year set-off figures go into a second
 * grid and a total text box.
 */
using System.ComponentModel;
using System.IO;
using System.IO.Compression;
using static System.IO.Path;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocIO.Rendering;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Itr3scheduleBPJSon;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.IncCredPLJSon;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.IncCredPLJSon.OtherExmptIncDtlJson;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads the ITR3 object and writes into the form; although ITR3 is passed by ref, nothing
        /// here assigns to it. Nested groups are null-checked in only three places:
        /// ProfitFrmActCvrd, IncCredPL.OtherExmptIncDtl and ExpDebToPLOthHeadDtls. Every other
        /// nested object used, such as IncRecCredPLOthHeadDtls, ProfitLossInclRefrdSec, IncCredPL,
        /// DepreciationAllowITAct32, DeemedProfitBusUs, SpecBusinessInc, SpecifiedBusinessInc and
        /// BusSetoffCurrYr, must be non-null, or the member access throws a NullReferenceException
        /// partway through. In that case cells written before the failure keep their new values.
        /// </summary>
        private void ImortITR3ScheduleBP(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Column index in sprSchBP_Sheet1 that receives every amount written below. Labels and
            // tags sit in lower columns: the Description tags are read from columns 4 and 3.
            // Changing C moves every value at once but leaves those tag lookups where they are.
            int C = 5;

            // Business Income (Other than speculative and specified business)
            sprSchBP_Sheet1.Cells[1, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
            // Each assignment converts the property with the Visual Basic runtime's ToString
            // conversion, so the grid cell receives a string rather than a numeric value.
            sprSchBP_Sheet1.Cells[2, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
            sprSchBP_Sheet1.Cells[3, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecifiedBus);
            // Income Credited to Profit Loss other Head Details
            sprSchBP_Sheet1.Cells[4, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Salary);
            // IncRecCredPLOthHeadDtls is read without a null check, so the return object must
            // carry this group. Grid rows 4 to 7 follow the property order Salary, HouseProperty,
            // CapitalGains, OtherSources.
            sprSchBP_Sheet1.Cells[5, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
            sprSchBP_Sheet1.Cells[6, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
            sprSchBP_Sheet1.Cells[7, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
            // Dividend and OtherThanDividend have no grid cell of their own. Each one present
            // becomes a detail row in dtBP_IncCredited, and nothing is added when the property is
            // null.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
            {
                // NewRow only creates a row with the table's columns; it is not part of the table
                // until Rows.Add below.
                var row = dtBP_IncCredited.NewRow();
                // The assessee number and assessment year come from shared state in TPITRMod1, not
                // from the ITR3 object. They must be set before this import runs, or the rows
                // carry whatever values those fields hold at the time.
                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                row["AY"] = TPITRMod1.strAY;
                // The Description is taken from the Tag of grid row 7, column 4, which links the
                // detail row to the OtherSources line of the grid. If that Tag is unset, the
                // Description column receives null.
                row["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                row["Col1"] = "Dividend Income";
                // The amount is stored as the raw property value, not converted to text, and is
                // not filtered by size. A present but zero dividend still produces a row, unlike
                // the exempt operating dividend further down, which needs a value above zero.
                row["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
                row["ITRType"] = "ITR-3";
                // Rows are appended to whatever dtBP_IncCredited already holds; the table is not
                // cleared first.
                dtBP_IncCredited.Rows.Add(row);
            }
            // This check is independent of the dividend one. When both properties are present, two
            // rows are added in the order "Dividend Income", then "Other than Dividend Income",
            // both with the same Description tag.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
            {
                var row = dtBP_IncCredited.NewRow();
                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                row["AY"] = TPITRMod1.strAY;
                row["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                row["Col1"] = "Other than Dividend Income";
                row["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
                row["ITRType"] = "ITR-3";
                dtBP_IncCredited.Rows.Add(row);
            }
            // Grid rows 8 to 10 take the 115BBF, 115BBG and 115BBH amounts from the same
            // IncRecCredPLOthHeadDtls group.
            sprSchBP_Sheet1.Cells[8, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBF);
            sprSchBP_Sheet1.Cells[9, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBG);
            sprSchBP_Sheet1.Cells[10, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBH);
            // Grid positions do not follow statement order. PLUs44sChapXIIG goes to row 18 before
            // rows 11 to 17 are filled. Each value's target is fixed by its row index alone.
            sprSchBP_Sheet1.Cells[18, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG);
            // Profit & Loss Included income offered to sec 44AD ,44ADA,44AE,44B,44BB,44BBA,44DA
            sprSchBP_Sheet1.Cells[11, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD);
            sprSchBP_Sheet1.Cells[12, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA);
            sprSchBP_Sheet1.Cells[13, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE);
            sprSchBP_Sheet1.Cells[14, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B);
            sprSchBP_Sheet1.Cells[15, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB);
            sprSchBP_Sheet1.Cells[16, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA);
            sprSchBP_Sheet1.Cells[17, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA);
            // ProfitLossUs44BBC sits outside the 11 to 17 block, at grid row 116, although it
            // belongs to the same ProfitLossInclRefrdSec group.
            sprSchBP_Sheet1.Cells[116, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBC);
            // Profit from activities covered u/s 44AD, 44ADA, 44AE, 44B, 44BB, 44BBA, 44DA.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd))
            {
                // When ProfitFrmActCvrd is null, grid rows 19 to 23 are not touched and keep any
                // earlier text; they are not blanked.
                sprSchBP_Sheet1.Cells[19, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7);
                sprSchBP_Sheet1.Cells[20, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A);
                sprSchBP_Sheet1.Cells[21, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1);
                sprSchBP_Sheet1.Cells[22, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A);
                sprSchBP_Sheet1.Cells[23, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8);
            }
            // Increase in Capital (Credited to Profit Loss Account)
            sprSchBP_Sheet1.Cells[26, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
            // IncCredPL is dereferenced unguarded. Only its OtherExmptIncDtl child is null-checked
            // below.
            sprSchBP_Sheet1.Cells[27, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);
            // When OtherExmptIncDtl is null, no exempt detail rows are added, but the totals for
            // grid rows 28 and 29 are still written after this block.
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
            {
                // Val turns the amount into a double, reading the leading number of a string, and
                // the row is added only when the result is above zero. For example, "2500" gives
                // 2500 and adds a row, while "0", "-100" or a non-numeric string give zero or less
                // and are skipped.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Microsoft.VisualBasic.Conversion.Val((object)ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0d)
                {
                    var row = dtBP_Exempt.NewRow();
                    row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    row["AY"] = TPITRMod1.strAY;
                    // Exempt detail rows take their Description from the Tag of grid row 28,
                    // column 3. This is a different column from the income-credited rows, which
                    // use column 4.
                    row["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                    // The operating dividend's name and amount fill Col1 and Col2. Col2 keeps the
                    // raw value, not the Val result used in the test.
                    row["Col1"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
                    row["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
                    row["ITRType"] = "ITR-3";
                    dtBP_Exempt.Rows.Add(row);
                }
                // A null list is skipped; an empty list passes the check but adds nothing.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
                {
                    // Each list element becomes one exempt row, in list order, with no amount
                    // filter. Zero or negative amounts are copied as they are.
                    foreach (var row in ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
                    {
                        // The new row is named rw because row is already the loop variable holding
                        // the source element.
                        var rw = dtBP_Exempt.NewRow();
                        rw["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        rw["AY"] = TPITRMod1.strAY;
                        rw["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                        rw["Col1"] = row.OperatingRevenueName;
                        // Col2 receives OperatingRevenueAmt unchanged. Name and amount come from
                        // the element's OperatingRevenue fields, not the OperatingDividend ones
                        // used above.
                        rw["Col2"] = row.OperatingRevenueAmt;
                        rw["ITRType"] = "ITR-3";
                        dtBP_Exempt.Rows.Add(rw);
                    }
                }
            }
            // The total other exempt income at grid row 28 is copied from the return object, not
            // summed from the dtBP_Exempt rows. The two are not reconciled here.
            sprSchBP_Sheet1.Cells[28, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
            // Grid row 29 holds the total exempt income credited to profit and loss, again taken
            // directly from the return.
            sprSchBP_Sheet1.Cells[29, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempIncPL);
            // Balance of Profit & Loss other than speculative or specified business.
            sprSchBP_Sheet1.Cells[30, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);
            //Expenses Debited to Profit Loss other Head Details
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls))
            {
                // Runs only when ExpDebToPLOthHeadDtls is present, filling grid rows 31 to 37 in
                // the same head order as rows 4 to 10. When the group is null, those rows keep
                // their earlier contents.
                sprSchBP_Sheet1.Cells[31, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Salary);
                sprSchBP_Sheet1.Cells[32, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
                sprSchBP_Sheet1.Cells[33, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
                sprSchBP_Sheet1.Cells[34, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
                sprSchBP_Sheet1.Cells[35, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBF);
                sprSchBP_Sheet1.Cells[36, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBG);
                sprSchBP_Sheet1.Cells[37, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBH);
            }
            // These three totals sit outside the guard and are written even when the head-wise
            // expense group above was null.
            sprSchBP_Sheet1.Cells[38, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);
            sprSchBP_Sheet1.Cells[39, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
            sprSchBP_Sheet1.Cells[40, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);
            // Adjusted Profit & Loss other than speculative or specified business is
            sprSchBP_Sheet1.Cells[41, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);
            // Book depreciation goes to grid row 42. Grid row 43 receives nothing from this
            // method.
            sprSchBP_Sheet1.Cells[42, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);
            // Depreciation allowance as per IT Act, 1961
            sprSchBP_Sheet1.Cells[44, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
            // Rows 44 and 45 take clause (ii) before clause (i), and row 46 takes their total as
            // reported in the return, not recomputed.
            sprSchBP_Sheet1.Cells[45, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);
            sprSchBP_Sheet1.Cells[46, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);
            // Grid row 47 takes the adjusted profit after depreciation as a supplied figure;
            // nothing here derives it from rows 41 to 46.
            sprSchBP_Sheet1.Cells[47, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);
            // Amount debited to Profit & Loss Account, being items of disallowances as per income tax, 1961
            sprSchBP_Sheet1.Cells[48, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
            // Grid rows 49 to 53 continue the disallowance block begun at row 48, in the order 37,
            // 40, 40A, 43B, then the interest disallowance.
            sprSchBP_Sheet1.Cells[49, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
            sprSchBP_Sheet1.Cells[50, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
            sprSchBP_Sheet1.Cells[51, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);
            sprSchBP_Sheet1.Cells[52, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);
            sprSchBP_Sheet1.Cells[53, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);
            // Income deemed under Income Tax Act, 1961
            sprSchBP_Sheet1.Cells[54, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);
            // DeemIncUs3380HHD80IA is written to grid row 64, ahead of rows 55 to 63. It lands
            // after the separate 80HHD and 80IA rows on the grid even though it is assigned
            // earlier.
            sprSchBP_Sheet1.Cells[64, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
            sprSchBP_Sheet1.Cells[55, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
            sprSchBP_Sheet1.Cells[56, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
            sprSchBP_Sheet1.Cells[57, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
            sprSchBP_Sheet1.Cells[58, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
            sprSchBP_Sheet1.Cells[59, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
            sprSchBP_Sheet1.Cells[60, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
            sprSchBP_Sheet1.Cells[61, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
            sprSchBP_Sheet1.Cells[62, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
            sprSchBP_Sheet1.Cells[63, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
            sprSchBP_Sheet1.Cells[65, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);
            // Grid row 66 closes the deemed-income and disallowance block, followed by the rows
            // for other income not credited.
            sprSchBP_Sheet1.Cells[66, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);
            // Any other Income not credited to Profit & Loss Account or not included in the total amount of salary etc.:
            sprSchBP_Sheet1.Cells[72, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
            // The overall figure for other income not included goes to grid row 72, below its
            // parts, which fill rows 67 to 71 in the order salary, bonus, commission, interest,
            // others.
            sprSchBP_Sheet1.Cells[67, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInSalary);
            sprSchBP_Sheet1.Cells[68, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInBonus);
            sprSchBP_Sheet1.Cells[69, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInCommission);
            sprSchBP_Sheet1.Cells[70, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInInterest);
            sprSchBP_Sheet1.Cells[71, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInOthers);
            // Increase in profit or decrease in loss or increase in loss or decrease in profit on account of ICDS adjustments
            sprSchBP_Sheet1.Cells[73, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);
            // Grid row 74 holds the total after additions as reported; the method does no
            // arithmetic on the amounts it copies.
            sprSchBP_Sheet1.Cells[74, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);
            // Deductions to be made in accordance with the provisions of Income Tax Act, 1961
            sprSchBP_Sheet1.Cells[75, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);
            // Grid row 76 is skipped between DeductUs32_1_iii at row 75 and the section 35 excess
            // at row 77.
            sprSchBP_Sheet1.Cells[77, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
            sprSchBP_Sheet1.Cells[78, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
            sprSchBP_Sheet1.Cells[79, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
            sprSchBP_Sheet1.Cells[80, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);
            // Decrease in profit or increase in loss or decrease in loss or increase in profit on account of ICDS adjustments
            sprSchBP_Sheet1.Cells[81, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);
            // Grid rows 82 and 83 take the total deductions and the resulting profit after
            // adjustment, both copied directly.
            sprSchBP_Sheet1.Cells[82, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);
            sprSchBP_Sheet1.Cells[83, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);
            // Deemed profits under the presumptive sections run from grid row 85 downward. The
            // section total goes to row 92.
            sprSchBP_Sheet1.Cells[85, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD);
            sprSchBP_Sheet1.Cells[86, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA);
            sprSchBP_Sheet1.Cells[87, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
            sprSchBP_Sheet1.Cells[88, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
            sprSchBP_Sheet1.Cells[89, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
            sprSchBP_Sheet1.Cells[90, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
            sprSchBP_Sheet1.Cells[91, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
            sprSchBP_Sheet1.Cells[91, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBC);
            sprSchBP_Sheet1.Cells[92, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);
            // Net Profit or Loss from Business other than speculative/specified Business is
            sprSchBP_Sheet1.Cells[93, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec);
            // NetPLBusOthThanSpec7A7B7C goes to grid row 100, after the rule-wise breakdown in
            // rows 94 to 99 that is filled next.
            sprSchBP_Sheet1.Cells[100, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C);
            sprSchBP_Sheet1.Cells[94, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7);
            sprSchBP_Sheet1.Cells[95, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A);
            sprSchBP_Sheet1.Cells[96, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1);
            sprSchBP_Sheet1.Cells[97, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A);
            sprSchBP_Sheet1.Cells[98, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8);
            sprSchBP_Sheet1.Cells[99, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule);
            // Grid row 101 ends the non-speculative part with the balance income deemed from
            // agriculture.
            sprSchBP_Sheet1.Cells[101, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri);
            // Profit and gains from Speculative business
            sprSchBP_Sheet1.Cells[103, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
            // SpecBusinessInc is read without a null check. Speculative business figures fill grid
            // rows 103 to 106.
            sprSchBP_Sheet1.Cells[104, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
            sprSchBP_Sheet1.Cells[105, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.DeductUs28to44DA);
            sprSchBP_Sheet1.Cells[106, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);
            // Profit and gains from Specified  business
            sprSchBP_Sheet1.Cells[108, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.NetPLFrmSpecifiedBus);
            // SpecifiedBusinessInc must also be present. Its figures fill grid rows 108 to 113,
            // including the section 35AD deduction at row 112.
            sprSchBP_Sheet1.Cells[109, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.AddSec28to44DA);
            sprSchBP_Sheet1.Cells[110, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedSec28to44DAOTDedSec35AD);
            sprSchBP_Sheet1.Cells[111, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.ProfitLossSpecifiedBusiness);
            sprSchBP_Sheet1.Cells[112, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DeductionUs35AD);
            sprSchBP_Sheet1.Cells[113, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.PLFrmSpecifiedBus);
            // Income chargeable under head Profit &Gains of business or profession (9+16+24+25+31+56+67+68+93+100+101+111)
            sprSchBP_Sheet1.Cells[114, C].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);
            // This cell is set through Value with the raw DedUs35ADSubSec5Dtls object rather than
            // through Text. It is the one main-grid cell here not given a converted string.
            sprSchBP_Sheet1.Cells[115, C].Value = ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedUs35ADSubSec5Dtls;
            // The text box repeats the same total written to grid row 114, so both show
            // IncChrgUnHdProftGain.
            txtNetTotalFromBP.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);
            // In sprBPSetOff_Sheet1, row 3, column 3 takes the loss set off against business loss.
            // Rows 4 and 5 carry speculative and specified income across columns 2 to 4: income
            // before set-off, amount set off, and income after set-off.
            sprBPSetOff_Sheet1.Cells[3, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);
            sprBPSetOff_Sheet1.Cells[4, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[4, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[4, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);
            // The specified-business row mirrors the speculative row's three columns, reading from
            // SpecifiedInc instead of SpeculativeInc.
            sprBPSetOff_Sheet1.Cells[5, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
            sprBPSetOff_Sheet1.Cells[5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
            sprBPSetOff_Sheet1.Cells[5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);
            // Rows 6 and 7 of the set-off grid hold the total loss set off and the loss remaining,
            // both in column 3 and both copied as reported.
            sprBPSetOff_Sheet1.Cells[6, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);
            sprBPSetOff_Sheet1.Cells[7, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);
        }
    }
}
