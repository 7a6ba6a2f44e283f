/*
 * Fills two schedules of an ITR7 return object from spreadsheet grids on this form. The 115BBI
 * schedule copies seven fixed cells of one column into whole-number fields. The FSI schedule
 * groups the rows of a foreign-income grid by country name. For each country it takes one row per
 * income head from four named heads, zero-fills heads that have no row, and adds a rounded country
 * total. Column 9 of that grid is used as a temporary "handled" marker while the rows are read,
 * and the method blanks it again before returning.
 */
using System;
using System.Collections.Generic;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Replaces ITR7.Schedule115BBI with a new object, even when every cell is blank, so any
        /// earlier value is discarded. Each field reads column 1 of rows 0 to 6, in that fixed
        /// order, so the grid's row layout must match the field order below.
        /// </summary>
        private void GenerateSchedule115BBI(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            ITR7.Schedule115BBI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.Schedule115BBIJson();
            // Conversion.Val keeps only the leading numeric part of the cell's text, so "1250abc"
            // gives 1250. Math.Round uses banker's rounding by default, so 2.5 becomes 2 and 3.5
            // becomes 4 before the value is converted to Int64.
            ITR7.Schedule115BBI.DeemedIncSec1023C_113 = Convert.ToInt64(Math.Round(Conversion.Val(this.spr115BBI_Sheet1.Cells[0, 1].Value)));
            ITR7.Schedule115BBI.DeemedIncSec111B = Convert.ToInt64(Math.Round(Conversion.Val(this.spr115BBI_Sheet1.Cells[1, 1].Value)));
            ITR7.Schedule115BBI.IncDeemedSec131c = Convert.ToInt64(Math.Round(Conversion.Val(this.spr115BBI_Sheet1.Cells[2, 1].Value)));
            ITR7.Schedule115BBI.IncNotExemptSec131d = Convert.ToInt64(Math.Round(Conversion.Val(this.spr115BBI_Sheet1.Cells[3, 1].Value)));
            ITR7.Schedule115BBI.IncNotExcludedSec111c = Convert.ToInt64(Math.Round(Conversion.Val(this.spr115BBI_Sheet1.Cells[4, 1].Value)));
            ITR7.Schedule115BBI.IncAccInExcess = Convert.ToInt64(Math.Round(Conversion.Val(this.spr115BBI_Sheet1.Cells[5, 1].Value)));
            // Total is read from row 6 as it stands in the grid. It is not the sum of the six
            // fields above, so it stays correct only as long as the grid itself keeps that cell up
            // to date.
            ITR7.Schedule115BBI.Total = Convert.ToInt64(Math.Round(Conversion.Val(this.spr115BBI_Sheet1.Cells[6, 1].Value)));
        }

        /// <summary>
        /// Turns the foreign-income grid into ScheduleFSI, with one ScheduleFSIDtls entry per
        /// distinct country name. Columns are 0 country name, 1 country code, 2 tax identification
        /// number, 3 income head, 4 income, 5 tax paid outside, 6 tax payable, 7 relief, 8 DTAA
        /// relief text, and 9 the scratch "handled" flag. The loop counter i is not declared here,
        /// so it is a member of the form, and this method leaves it changed.
        /// </summary>
        private void GenerateScheduleFSI(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Operators.CompareString treats null and "" as equal, so this test reads "cell [0,0]
            // is not empty". When the first country cell is blank, ScheduleFSI is left untouched
            // and column 9 is not cleared.
            if (Operators.CompareString(this.sprITR2SchdFSI_Sheet1.Cells[0, 0].Text, null, false) != 0)
            {
                double totalIncome;
                double totalTaxPaid;
                double totalTaxPayable;
                double totalTaxRelief;
                string countryName;
                string processedFlag;
                string rowCountry;
                int lastRow;
                int hpLastRow;
                int businessLastRow;
                int capGainLastRow;
                int othSrcLastRow;
                int clearLastRow;
                // Inside checked, the integer steps such as i++ and NonEmptyRowCount - 1 throw
                // OverflowException instead of wrapping round.
                checked
                {
                    // With no non-empty rows, ITR7.ScheduleFSI keeps whatever value it had before.
                    // Otherwise a fresh schedule and list replace it.
                    if (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR7.ScheduleFSI = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson();
                        ITR7.ScheduleFSI.ScheduleFSIDtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson>();
                        // lastRow is taken once, before any flags are written. The inner scans
                        // read NonEmptyRowCount again, but writing "1" into rows already counted
                        // does not extend that range.
                        lastRow = this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= lastRow; i++)
                        {
                            // The four running totals are reset for each row. They are only used
                            // and added to the output when this row starts a new country.
                            totalIncome = 0.0;
                            totalTaxPaid = 0.0;
                            totalTaxPayable = 0.0;
                            totalTaxRelief = 0.0;
                            processedFlag = sprITR2SchdFSI_Sheet1.Cells[i, 9].Text;
                            // Both tests use the non-short-circuit &, so both are always
                            // evaluated. A row starts a new country entry only if it has a country
                            // name and has not already been flagged by an earlier country's scans.
                            // For example, with rows (A, HP), (B, HP), (A, Business), row 2 is
                            // flagged while row 0 is handled, so it is skipped when i reaches it.
                            if (Operators.CompareString(this.sprITR2SchdFSI_Sheet1.Cells[i, 0].Text, "", false) != 0 & (Operators.CompareString(processedFlag, "", false) == 0))
                            {
                                BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson scheduleFSIDtlsJson = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson();
                                // The output name is trimmed, but countryName keeps the raw text.
                                // Matching below is therefore exact and case-sensitive on the
                                // untrimmed cell, so "India " and "India" count as different
                                // countries.
                                scheduleFSIDtlsJson.CountryName = Strings.Trim(this.sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
                                countryName = this.sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                                scheduleFSIDtlsJson.CountryCode = this.sprITR2SchdFSI_Sheet1.Cells[i, 1].Text;
                                scheduleFSIDtlsJson.TaxIdentificationNo = Strings.Trim(this.sprITR2SchdFSI_Sheet1.Cells[i, 2].Text);
                                // Flagging the starting row at once means it can never start a
                                // second entry. Its own figures are still picked up by whichever
                                // head scan below matches its column 3.
                                this.sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                                int found = 0;
                                checked
                                {
                                    // Each head scan starts at row i rather than row 0. Row i is
                                    // the first row holding this country, because any earlier row
                                    // with the same name would have started the entry and flagged
                                    // this one. So no matching row can lie above i.
                                    int hpStart = i;
                                    hpLastRow = (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                                    int row = hpStart;
                                    while (true)
                                    {
                                        if (row > hpLastRow)
                                        {
                                            break;
                                        }
                                        rowCountry = this.sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                                        // A row matches when its country text and its column 3
                                        // head both equal the wanted values exactly, using binary
                                        // comparison. A row whose head is none of the four names
                                        // is flagged by no scan and adds nothing to any total.
                                        if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(this.sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "House Property", false) == 0)
                                        {
                                            found = 1;
                                            // Flagging the matched row stops the outer loop from
                                            // treating it as the start of another country when i
                                            // reaches it.
                                            this.sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                            scheduleFSIDtlsJson.IncFromHP = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
                                            // The per-head field is converted through Val, then
                                            // string, then Long. The running total instead adds
                                            // the unrounded double, so the country total is
                                            // rounded only once, at the end.
                                            scheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value)));
                                            totalIncome += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                                            scheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value)));
                                            totalTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                                            scheduleFSIDtlsJson.IncFromHP.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value)));
                                            totalTaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                                            scheduleFSIDtlsJson.IncFromHP.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value)));
                                            totalTaxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                                            // The DTAA relief text is copied as displayed, without
                                            // any numeric conversion.
                                            scheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A = this.sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                            // Only the first matching row from i downward is taken
                                            // for each head.
                                            break;
                                        }

                                        row++;
                                    }
                                    // With no row for this head, the head object is still created,
                                    // with zero amounts and the text "0". Every detail entry
                                    // therefore carries all four head objects, whether or not the
                                    // grid has rows for them.
                                    if (found == 0)
                                    {
                                        scheduleFSIDtlsJson.IncFromHP = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
                                        scheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd = 0L;
                                        scheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd = 0L;
                                        scheduleFSIDtlsJson.IncFromHP.TaxPayableinInd = 0L;
                                        scheduleFSIDtlsJson.IncFromHP.TaxReliefinInd = 0L;
                                        scheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A = "0";
                                    }

                                    found = 0;
                                    // This is the same scan as the one above, for the "Business or
                                    // Profession" head. It starts again at row i and adds into the
                                    // same running totals.
                                    int businessStart = i;
                                    businessLastRow = (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                                    row = businessStart;
                                    while (true)
                                    {
                                        if (row > businessLastRow)
                                        {
                                            break;
                                        }
                                        rowCountry = this.sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                                        if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(this.sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Business or Profession", false) == 0)
                                        {
                                            found = 1;
                                            this.sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                            scheduleFSIDtlsJson.IncFromBusiness = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
                                            scheduleFSIDtlsJson.IncFromBusiness.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value)));
                                            totalIncome += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                                            scheduleFSIDtlsJson.IncFromBusiness.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value)));
                                            totalTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                                            scheduleFSIDtlsJson.IncFromBusiness.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value)));
                                            totalTaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                                            scheduleFSIDtlsJson.IncFromBusiness.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value)));
                                            totalTaxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                                            scheduleFSIDtlsJson.IncFromBusiness.DTAAReliefUs90or90A = this.sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                            break;
                                        }

                                        row++;
                                    }
                                    if (found == 0)
                                    {
                                        scheduleFSIDtlsJson.IncFromBusiness = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
                                        scheduleFSIDtlsJson.IncFromBusiness.IncFrmOutsideInd = 0L;
                                        scheduleFSIDtlsJson.IncFromBusiness.TaxPaidOutsideInd = 0L;
                                        scheduleFSIDtlsJson.IncFromBusiness.TaxPayableinInd = 0L;
                                        scheduleFSIDtlsJson.IncFromBusiness.TaxReliefinInd = 0L;
                                        scheduleFSIDtlsJson.IncFromBusiness.DTAAReliefUs90or90A = "0";
                                    }

                                    found = 0;
                                    // This scan handles the "Capital Gain" head and follows the
                                    // same rules of first match, flagging and zero-filling.
                                    int capGainStart = i;
                                    capGainLastRow = (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                                    row = capGainStart;
                                    while (true)
                                    {
                                        if (row > capGainLastRow)
                                        {
                                            break;
                                        }
                                        rowCountry = this.sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                                        if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(this.sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Capital Gain", false) == 0)
                                        {
                                            found = 1;
                                            this.sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                            scheduleFSIDtlsJson.IncCapGain = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
                                            scheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value)));
                                            totalIncome += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                                            scheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value)));
                                            totalTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                                            scheduleFSIDtlsJson.IncCapGain.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value)));
                                            totalTaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                                            scheduleFSIDtlsJson.IncCapGain.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value)));
                                            totalTaxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                                            scheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A = this.sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                            break;
                                        }

                                        row++;
                                    }
                                    if (found == 0)
                                    {
                                        scheduleFSIDtlsJson.IncCapGain = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
                                        scheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd = 0L;
                                        scheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd = 0L;
                                        scheduleFSIDtlsJson.IncCapGain.TaxPayableinInd = 0L;
                                        scheduleFSIDtlsJson.IncCapGain.TaxReliefinInd = 0L;
                                        scheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A = "0";
                                    }

                                    found = 0;
                                    // This scan handles the "Other Sources" head. It is the last
                                    // of the four heads that contribute to the country total.
                                    int othSrcStart = i;
                                    othSrcLastRow = (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                                    row = othSrcStart;
                                    while (true)
                                    {
                                        if (row > othSrcLastRow)
                                        {
                                            break;
                                        }
                                        rowCountry = this.sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                                        if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(this.sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Other Sources", false) == 0)
                                        {
                                            found = 1;
                                            this.sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                            scheduleFSIDtlsJson.IncOthSrc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
                                            scheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value)));
                                            totalIncome += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                                            scheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value)));
                                            totalTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                                            scheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value)));
                                            totalTaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                                            scheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value)));
                                            totalTaxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                                            scheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A = this.sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                            break;
                                        }

                                        row++;
                                    }
                                    if (found == 0)
                                    {
                                        scheduleFSIDtlsJson.IncOthSrc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
                                        scheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd = 0L;
                                        scheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd = 0L;
                                        scheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd = 0L;
                                        scheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd = 0L;
                                        scheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A = "0";
                                    }

                                    // The country total holds only the four rounded sums and has
                                    // no DTAA field. For example, income of 100.4 under one head
                                    // and 200.4 under another adds to 300.8, which gives 301.
                                    scheduleFSIDtlsJson.TotalCountryWise = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalCountryWiseJson();
                                    // Convert.ToInt64 throws OverflowException if a rounded sum
                                    // lies outside the Int64 range, whether or not the code is
                                    // inside a checked block.
                                    scheduleFSIDtlsJson.TotalCountryWise.IncFrmOutsideInd = Convert.ToInt64(Math.Round(totalIncome));
                                    scheduleFSIDtlsJson.TotalCountryWise.TaxPaidOutsideInd = Convert.ToInt64(Math.Round(totalTaxPaid));
                                    scheduleFSIDtlsJson.TotalCountryWise.TaxPayableinInd = Convert.ToInt64(Math.Round(totalTaxPayable));
                                    scheduleFSIDtlsJson.TotalCountryWise.TaxReliefinInd = Convert.ToInt64(Math.Round(totalTaxRelief));
                                    // Entries are added in the order in which each country's first
                                    // row appears in the grid.
                                    ITR7.ScheduleFSI.ScheduleFSIDtls.Add(scheduleFSIDtlsJson);
                                }
                            }
                        }
                    }

                    // The flags in column 9 exist only for the duration of this pass. Blanking
                    // them lets the next call process every row again; if they stayed "1", every
                    // row would be skipped. This step runs even when NonEmptyRowCount was 0, and
                    // the loop then does nothing.
                    int clearStart = 0;
                    clearLastRow = (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i = clearStart; i <= clearLastRow; i++)
                    {
                        // Column 9 is cleared in every non-empty row, so anything the user had
                        // typed in that column is lost as well.
                        this.sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "";
                    }
                }
            }
        }

    }
}
