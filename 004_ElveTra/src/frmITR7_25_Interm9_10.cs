/*
 * Turns grid entries into two schedules of the ITR7 return object. GenerateSchedule115BBI copies
 * seven fixed cells into Schedule115BBI. GenerateScheduleFSI walks the foreign-income grid and
 * builds one detail entry per country group. Each entry has four income heads plus a country-wise
 * total. It keeps track of which rows it has used by writing "1" into column 9 of the grid. It
 * then blanks that column again, so the grid is left as it was apart from that marker pass.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR7_25MainJson;

namespace ElveTra
{
    public partial class frmITR7_25
    {

        /// <summary>
        /// Replaces any existing Schedule115BBI with a fresh object and fills it from rows 0 to 6
        /// of column 1. Each cell is parsed with Val, so blank or non-numeric text gives 0. The
        /// result is rounded with Math.Round's default to-even rule (2.5 becomes 2, 3.5 becomes 4).
        /// The checked cast throws OverflowException if the value falls outside the long range.
        /// </summary>
        private void GenerateSchedule115BBI(ref ITR7Json ITR7)
        {
            ITR7.Schedule115BBI = new ITR7Json.Schedule115BBIJson();
            ITR7.Schedule115BBI.DeemedIncSec1023C_113 = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[0, 1].Value)));
            ITR7.Schedule115BBI.DeemedIncSec111B = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[1, 1].Value)));
            ITR7.Schedule115BBI.IncDeemedSec131c = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[2, 1].Value)));
            ITR7.Schedule115BBI.IncNotExemptSec131d = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[3, 1].Value)));
            ITR7.Schedule115BBI.IncNotExcludedSec111c = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[4, 1].Value)));
            ITR7.Schedule115BBI.IncAccInExcess = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[5, 1].Value)));
            // Total is read from its own cell rather than added up from the six cells above, so it
            // only matches them if the grid keeps it in step.
            ITR7.Schedule115BBI.Total = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value)));
        }

        /// <summary>
        /// Groups rows of the FSI grid by the exact text in column 0 and fills ScheduleFSI. The
        /// columns are: 1 country code, 2 tax identification number, 3 head label, 4 to 7 the four
        /// amounts, 8 the DTAA relief text, 9 a scratch marker.
        /// </summary>
        private void GenerateScheduleFSI(ref ITR7Json ITR7)
        {
            // If the first row's country cell is blank, the method does nothing at all:
            // ScheduleFSI keeps whatever value it already had and column 9 is not cleared.
            if (!string.IsNullOrEmpty(sprITR2SchdFSI_Sheet1.Cells[0, 0].Text))
            {
                double totalIncome, totalTaxPaid, totalTaxPayable, totalTaxRelief;
                string countryName, processedFlag, rowCountry;
                int row, found, lastRow;
                ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson detail;
                int hpEndRow, businessEndRow, capGainEndRow, otherEndRow;
                // A fresh ScheduleFSI and detail list are only created when the sheet reports at
                // least one non-empty row.
                if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFSI = new ITR7Json.ScheduleFSIJson();
                    ITR7.ScheduleFSI.ScheduleFSIDtls = new List<ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson>();
                    lastRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    // The loop counter i is not declared in this method, so it is a member of the
                    // class; its earlier value is overwritten here and again before the clearing
                    // loop.
                    i = 0;
                    while (i <= lastRow)
                    {
                        totalIncome = 0d;
                        totalTaxPaid = 0d;
                        totalTaxPayable = 0d;
                        totalTaxRelief = 0d;
                        processedFlag = sprITR2SchdFSI_Sheet1.Cells[i, 9].Text;
                        // A row starts a new detail entry only if its country cell is non-blank
                        // and column 9 is still blank. Rows already consumed by an earlier
                        // country's head scans are skipped this way. The comparison is binary, so
                        // it is case-sensitive.
                        if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text, "", false) != 0 & Operators.CompareString(processedFlag, "", false) == 0)
                        {
                            detail = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson();
                            detail.CountryName = Strings.Trim(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
                            // The stored CountryName is trimmed, but the grouping key is the
                            // untrimmed text, so "India " and "India" form separate entries.
                            countryName = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                            detail.CountryCode = sprITR2SchdFSI_Sheet1.Cells[i, 1].Text;
                            detail.TaxIdentificationNo = Strings.Trim(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text);
                            // The starting row is marked at once; the head scans below start at
                            // this same row, so its own head is still picked up.
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            found = 0;
                            row = i;
                            hpEndRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                            // Each head scan runs from the current row to the last non-empty row.
                            // Rows above i are never searched, and neither is column 9, so only
                            // the label and the country decide a match.
                            for (; row <= hpEndRow; row = checked(row + 1))
                            {
                                rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                                // Labels must match exactly. A row whose column 3 fits none of the
                                // four labels is never marked by a scan, so when i reaches it, it
                                // starts its own entry with all four heads zeroed.
                                if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "House Property", false) == 0)
                                {
                                    found = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                    detail.IncFromHP = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
                                    // Per-head amounts pass from Val through a string to a long.
                                    // The running totals instead add the unrounded doubles and
                                    // round once at the end. For example, two heads of 0.4 give 0
                                    // each, but the total is Math.Round(0.8) = 1.
                                    detail.IncFromHP.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value)));
                                    totalIncome += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                                    detail.IncFromHP.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value)));
                                    totalTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                                    detail.IncFromHP.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value)));
                                    totalTaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                                    detail.IncFromHP.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value)));
                                    totalTaxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                                    detail.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                    // Only the first matching row is taken. A second "House
                                    // Property" row for the same country stays unmarked and later
                                    // becomes a separate detail entry for that country.
                                    break;
                                }
                            }
                            // A head with no matching row is still emitted, with zero amounts and
                            // "0" as its DTAA text, so every detail carries all four head objects.
                            if (found == 0)
                            {
                                detail.IncFromHP = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
                                detail.IncFromHP.IncFrmOutsideInd = 0L;
                                detail.IncFromHP.TaxPaidOutsideInd = 0L;
                                detail.IncFromHP.TaxPayableinInd = 0L;
                                detail.IncFromHP.TaxReliefinInd = 0L;
                                detail.IncFromHP.DTAAReliefUs90or90A = "0";
                            }

                            // found and row are reset before each head scan; without this a hit
                            // for an earlier head would suppress the zero defaults for this one.
                            found = 0;
                            row = i;
                            businessEndRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                            for (; row <= businessEndRow; row = checked(row + 1))
                            {
                                rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                                if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Business or Profession", false) == 0)
                                {
                                    found = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                    detail.IncFromBusiness = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
                                    detail.IncFromBusiness.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value)));
                                    totalIncome += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                                    detail.IncFromBusiness.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value)));
                                    totalTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                                    detail.IncFromBusiness.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value)));
                                    totalTaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                                    detail.IncFromBusiness.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value)));
                                    totalTaxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                                    detail.IncFromBusiness.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                    break;
                                }
                            }
                            if (found == 0)
                            {
                                detail.IncFromBusiness = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
                                detail.IncFromBusiness.IncFrmOutsideInd = 0L;
                                detail.IncFromBusiness.TaxPaidOutsideInd = 0L;
                                detail.IncFromBusiness.TaxPayableinInd = 0L;
                                detail.IncFromBusiness.TaxReliefinInd = 0L;
                                detail.IncFromBusiness.DTAAReliefUs90or90A = "0";
                            }

                            // Same scan as above for the "Capital Gain" label, feeding IncCapGain
                            // and the same four running totals.
                            found = 0;
                            row = i;
                            capGainEndRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                            for (; row <= capGainEndRow; row = checked(row + 1))
                            {
                                rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                                if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Capital Gain", false) == 0)
                                {
                                    found = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                    detail.IncCapGain = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
                                    detail.IncCapGain.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value)));
                                    totalIncome += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                                    detail.IncCapGain.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value)));
                                    totalTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                                    detail.IncCapGain.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value)));
                                    totalTaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                                    detail.IncCapGain.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value)));
                                    totalTaxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                                    detail.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                    break;
                                }
                            }
                            if (found == 0)
                            {
                                detail.IncCapGain = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
                                detail.IncCapGain.IncFrmOutsideInd = 0L;
                                detail.IncCapGain.TaxPaidOutsideInd = 0L;
                                detail.IncCapGain.TaxPayableinInd = 0L;
                                detail.IncCapGain.TaxReliefinInd = 0L;
                                detail.IncCapGain.DTAAReliefUs90or90A = "0";
                            }

                            // Same scan again for "Other Sources"; this is the last of the four
                            // heads added into the country totals.
                            found = 0;
                            row = i;
                            otherEndRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                            for (; row <= otherEndRow; row = checked(row + 1))
                            {
                                rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                                if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Other Sources", false) == 0)
                                {
                                    found = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                    detail.IncOthSrc = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
                                    detail.IncOthSrc.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value)));
                                    totalIncome += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value);
                                    detail.IncOthSrc.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value)));
                                    totalTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value);
                                    detail.IncOthSrc.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value)));
                                    totalTaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value);
                                    detail.IncOthSrc.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value)));
                                    totalTaxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value);
                                    detail.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                    break;
                                }
                            }
                            if (found == 0)
                            {
                                detail.IncOthSrc = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
                                detail.IncOthSrc.IncFrmOutsideInd = 0L;
                                detail.IncOthSrc.TaxPaidOutsideInd = 0L;
                                detail.IncOthSrc.TaxPayableinInd = 0L;
                                detail.IncOthSrc.TaxReliefinInd = 0L;
                                detail.IncOthSrc.DTAAReliefUs90or90A = "0";
                            }

                            // The country-wise total is the rounded sum of the four heads' raw
                            // values, using the same to-even rounding and overflow check as
                            // Schedule115BBI.
                            detail.TotalCountryWise = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalCountryWiseJson();
                            detail.TotalCountryWise.IncFrmOutsideInd = checked((long)Math.Round(totalIncome));
                            detail.TotalCountryWise.TaxPaidOutsideInd = checked((long)Math.Round(totalTaxPaid));
                            detail.TotalCountryWise.TaxPayableinInd = checked((long)Math.Round(totalTaxPayable));
                            detail.TotalCountryWise.TaxReliefinInd = checked((long)Math.Round(totalTaxRelief));
                            // Entries are added in the order their first unprocessed row appears
                            // in the grid.
                            ITR7.ScheduleFSI.ScheduleFSIDtls.Add(detail);
                        }

                        // Every row advances i, whether it started an entry, was already marked,
                        // or had a blank country.
                        i = checked(i + 1);
                    }
                }

                // Clears the column 9 markers on every non-empty row. Without this, a later call
                // would find every consumed row already marked and would emit no entries for them.
                int clearEndRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= clearEndRow)
                {
                    // Only rows up to the current non-empty count are cleared; with zero non-empty
                    // rows the loop does not run.
                    sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "";
                    i = checked(i + 1);
                }
            }
        }
    }
}
