/*
 * Builds two schedules of the ITR7 JSON model from spreadsheet grids on the form.
 * GenerateSchedule115BBI copies seven fixed cells of one grid into Schedule115BBI.
 * GenerateScheduleFSI groups the rows of the foreign-income grid by country and emits one detail
 * per country, holding four income heads and a country total. Numbers pass through Conversion.Val,
 * so text that does not start with a number becomes 0 instead of throwing. GenerateScheduleFSI
 * borrows column 9 of its grid as a temporary "row already used" marker and blanks it again before
 * it returns.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using FarPoint.Win;

namespace ElveTra
{
    public partial class frmITR7_24
    {
        /// <summary>
        /// Replaces any earlier Schedule115BBI with a new object, then reads rows 0 to 6 of column
        /// 1 in fixed order, one row per field. Changing the grid's row layout silently shifts
        /// values into the wrong fields.
        /// </summary>
        private void GenerateSchedule115BBI(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            ITR7.Schedule115BBI = new BriteRex.API21.ITR7_24MainJson.ITR7Json.Schedule115BBIJson();
            // Conversion.Val turns an empty or non-numeric cell into 0. Math.Round without a mode
            // rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4 before the cast to long.
            ITR7.Schedule115BBI.DeemedIncSec1023C_113 = (long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[0, 1].Value));
            ITR7.Schedule115BBI.DeemedIncSec111B = (long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[1, 1].Value));
            ITR7.Schedule115BBI.IncDeemedSec131c = (long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[2, 1].Value));
            ITR7.Schedule115BBI.IncNotExemptSec131d = (long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[3, 1].Value));
            ITR7.Schedule115BBI.IncNotExcludedSec111c = (long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[4, 1].Value));
            ITR7.Schedule115BBI.IncAccInExcess = (long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[5, 1].Value));
            // Total is taken from the grid's seventh row as entered or calculated there. It is not
            // recomputed from the six fields above, so it can disagree with their sum.
            ITR7.Schedule115BBI.Total = (long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value));
        }

        /// <summary>
        /// Each output detail collects one country's rows from the grid. Column 0 holds the country
        /// name, 1 the code and 2 the tax identification number. Column 3 holds the income head,
        /// columns 4 to 7 the amounts, 8 the DTAA relief text, and 9 is the scratch marker.
        /// </summary>
        private void GenerateScheduleFSI(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // These four running sums hold the unrounded amounts of one country across all its
            // heads. They are reset for every row the outer loop looks at.
            double incval, iPayval, tPayval, relival;
            string cName, cName1;
            int i1, flg;
            BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson obScheduleFSIDtlsJson;

            // CompareString treats null as an empty string, so this tests that the first row has a
            // country name. When it is blank, ScheduleFSI is not assigned at all and the marker
            // column is not cleared.
            if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[0, 0].Text, null, false) != 0)
            {
                if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                {
                    // The list is created even if no row later qualifies, so a grid whose named
                    // rows are all skipped still yields an empty ScheduleFSIDtls list rather than
                    // none.
                    ITR7.ScheduleFSI = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson();
                    ITR7.ScheduleFSI.ScheduleFSIDtls = new List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson>();
                    // The loop counter i is not a local of this method, and the same counter is
                    // reused by the clearing loop at the end.
                    for (i = 0; i <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        incval = 0;
                        iPayval = 0;
                        tPayval = 0;
                        relival = 0;
                        // Column 9 is read here as the marker. It is "1" when a row was already
                        // absorbed into an earlier country's detail.
                        cName1 = sprITR2SchdFSI_Sheet1.Cells[i, 9].Text;
                        // A new country detail starts only from a row with a country name that is
                        // not yet marked. The non-short-circuit & evaluates both comparisons,
                        // which is harmless because both only read cells.
                        if ((Operators.CompareString(this.sprITR2SchdFSI_Sheet1.Cells[i, 0].Text, "", false) != 0) & Operators.CompareString(cName1, "", false) == 0)
                        {
                            obScheduleFSIDtlsJson = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson();
                            // The name is trimmed for the output, but cName keeps the untrimmed
                            // text. Matching below therefore needs the exact same spacing and
                            // case, because binary compare is used. For example, "UK" and "UK "
                            // form two separate details.
                            obScheduleFSIDtlsJson.CountryName = Strings.Trim(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
                            cName = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                            obScheduleFSIDtlsJson.CountryCode = sprITR2SchdFSI_Sheet1.Cells[i, 1].Text;
                            obScheduleFSIDtlsJson.TaxIdentificationNo = Strings.Trim(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text);
                            // The starting row is marked before the scans, yet each scan still
                            // begins at i. The match test does not look at the marker, so the
                            // row's own head is picked up by whichever scan matches its column 3.
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            flg = 0;
                            // The scan runs from the current row to the end only. Earlier rows
                            // with the same name were already consumed when their own detail
                            // began.
                            for (i1 = i; i1 <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1; i1++)
                            {
                                cName1 = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                                // The head label must equal "House Property" exactly. A row whose
                                // column 3 matches none of the four labels is never marked, so it
                                // later starts a detail of its own with all heads zero.
                                if ((Operators.CompareString(cName, cName1, false) == 0) & (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "House Property", false) == 0))
                                {
                                    flg = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                                    obScheduleFSIDtlsJson.IncFromHP = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
                                    // The amount goes double to string to long. The unrounded
                                    // double is also added to incval, so the country total is
                                    // rounded once from the raw sum. For example, 10.4 and 20.4
                                    // give heads 10 and 20 but a total of 31.
                                    obScheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                                    incval = incval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value);
                                    obScheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                                    iPayval = iPayval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value);
                                    obScheduleFSIDtlsJson.IncFromHP.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                                    tPayval = tPayval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value);
                                    obScheduleFSIDtlsJson.IncFromHP.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                                    relival = relival + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value);
                                    obScheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                                    // Only the first matching row per head is used. A second
                                    // "House Property" row for the same country stays unmarked, so
                                    // the outer loop later starts a separate detail from it.
                                    break;
                                }
                            }
                            // When no row matched, the head is still created with zero amounts and
                            // relief "0". Each detail therefore always carries all four head
                            // objects.
                            if (flg == 0)
                            {
                                obScheduleFSIDtlsJson.IncFromHP = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
                                obScheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd = 0;
                                obScheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd = 0;
                                obScheduleFSIDtlsJson.IncFromHP.TaxPayableinInd = 0;
                                obScheduleFSIDtlsJson.IncFromHP.TaxReliefinInd = 0;
                                obScheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A = "0";
                            }
                            // The flag must be reset before each head scan. Otherwise a match
                            // found for the previous head would suppress this head's zero default.
                            flg = 0;
                            for (i1 = i; i1 <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1; i1++)
                            {
                                cName1 = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                                // This scan is identical to the house-property scan, matching the
                                // label "Business or Profession" and filling IncFromBusiness. Its
                                // amounts feed the same four running sums.
                                if ((Operators.CompareString(cName, cName1, false) == 0) & (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "Business or Profession", false) == 0))
                                {
                                    flg = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                                    obScheduleFSIDtlsJson.IncFromBusiness = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
                                    obScheduleFSIDtlsJson.IncFromBusiness.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                                    incval = incval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value);
                                    obScheduleFSIDtlsJson.IncFromBusiness.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                                    iPayval = iPayval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value);
                                    obScheduleFSIDtlsJson.IncFromBusiness.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                                    tPayval = tPayval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value);
                                    obScheduleFSIDtlsJson.IncFromBusiness.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                                    relival = relival + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value);
                                    obScheduleFSIDtlsJson.IncFromBusiness.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                                    break;
                                }
                            }
                            // No business row for this country leaves IncFromBusiness present but
                            // all zero, with relief text "0".
                            if (flg == 0)
                            {
                                obScheduleFSIDtlsJson.IncFromBusiness = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
                                obScheduleFSIDtlsJson.IncFromBusiness.IncFrmOutsideInd = 0;
                                obScheduleFSIDtlsJson.IncFromBusiness.TaxPaidOutsideInd = 0;
                                obScheduleFSIDtlsJson.IncFromBusiness.TaxPayableinInd = 0;
                                obScheduleFSIDtlsJson.IncFromBusiness.TaxReliefinInd = 0;
                                obScheduleFSIDtlsJson.IncFromBusiness.DTAAReliefUs90or90A = "0";
                            }
                            flg = 0;
                            for (i1 = i; i1 <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1; i1++)
                            {
                                cName1 = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                                // This scan matches the exact label "Capital Gain" and fills
                                // IncCapGain, again from the first matching row only.
                                if ((Operators.CompareString(cName, cName1, false) == 0) & (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "Capital Gain", false) == 0))
                                {
                                    flg = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                                    obScheduleFSIDtlsJson.IncCapGain = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
                                    obScheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                                    incval = incval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value);
                                    obScheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                                    iPayval = iPayval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value);
                                    obScheduleFSIDtlsJson.IncCapGain.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                                    tPayval = tPayval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value);
                                    obScheduleFSIDtlsJson.IncCapGain.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                                    relival = relival + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value);
                                    obScheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                                    break;
                                }
                            }
                            // The zero default for capital gains keeps the detail's shape fixed
                            // whatever rows the grid holds.
                            if (flg == 0)
                            {
                                obScheduleFSIDtlsJson.IncCapGain = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
                                obScheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd = 0;
                                obScheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd = 0;
                                obScheduleFSIDtlsJson.IncCapGain.TaxPayableinInd = 0;
                                obScheduleFSIDtlsJson.IncCapGain.TaxReliefinInd = 0;
                                obScheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A = "0";
                            }
                            flg = 0;
                            for (i1 = i; i1 <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1; i1++)
                            {
                                cName1 = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                                // This scan matches the exact label "Other Sources" and fills
                                // IncOthSrc. It is the last of the four heads added to the running
                                // sums.
                                if ((Operators.CompareString(cName, cName1, false) == 0) & (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "Other Sources", false) == 0))
                                {
                                    flg = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                                    obScheduleFSIDtlsJson.IncOthSrc = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
                                    obScheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                                    incval = incval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value);
                                    obScheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                                    iPayval = iPayval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value);
                                    obScheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                                    tPayval = tPayval + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value);
                                    obScheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                                    relival = relival + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value);
                                    obScheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                                    break;
                                }
                            }
                            // The zero default for other sources completes all four heads before
                            // the total is built.
                            if (flg == 0)
                            {
                                obScheduleFSIDtlsJson.IncOthSrc = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
                                obScheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd = 0;
                                obScheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd = 0;
                                obScheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd = 0;
                                obScheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd = 0;
                                obScheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A = "0";
                            }
                            // The country total rounds each raw sum with Math.Round, which rounds
                            // halves to even. It adds up only the rows the four scans picked, not
                            // every row of the country.
                            obScheduleFSIDtlsJson.TotalCountryWise = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalCountryWiseJson();
                            obScheduleFSIDtlsJson.TotalCountryWise.IncFrmOutsideInd = (long)Math.Round(incval);
                            obScheduleFSIDtlsJson.TotalCountryWise.TaxPaidOutsideInd = (long)Math.Round(iPayval);
                            obScheduleFSIDtlsJson.TotalCountryWise.TaxPayableinInd = (long)Math.Round(tPayval);
                            obScheduleFSIDtlsJson.TotalCountryWise.TaxReliefinInd = (long)Math.Round(relival);
                            // Details are added in the order their first row appears in the grid,
                            // so output order follows grid order.
                            ITR7.ScheduleFSI.ScheduleFSIDtls.Add(obScheduleFSIDtlsJson);
                        }
                    }
                }
                // Clearing column 9 removes every marker, so a later call starts with no rows
                // treated as used. This loop runs even when NonEmptyRowCount is 0, in which case
                // it does nothing.
                for (i = 0; i <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1; i++)
                    sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "";
            }
        }
    }
}
