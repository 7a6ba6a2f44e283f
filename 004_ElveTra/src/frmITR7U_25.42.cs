/*
 * Builds two schedules of the ITR7 JSON object from spreadsheet grids on the form.
 * GenerateSchedule115BBI copies seven fixed cells of one sheet into whole-number fields.
 * GenerateScheduleFSI groups the rows of another sheet by the text in column 0, and for each group
 * fills one detail entry with four income heads plus country-wise totals. It writes a temporary
 * per-row marker into column 9 of that sheet while reading it, uses the form-level counter i as
 * its outer loop index, and clears the markers at the end. Both methods take the JSON object by
 * ref and replace the schedule they fill.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {

        /// <summary>
        /// Fills Schedule115BBI from column 1, rows 0 to 6, of spr115BBI_Sheet1, one row per field
        /// in the order assigned below.
        /// </summary>
        private void GenerateSchedule115BBI(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Any earlier Schedule115BBI on ITR7 is replaced, so calling this twice leaves only
            // the latest values.
            ITR7.Schedule115BBI = new ITR7U_25MainJson.ITR7Json.Schedule115BBIJson();
            // Val reads the leading numeric part of the cell and yields 0 when there is none;
            // Math.Round uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4, and the
            // checked cast throws OverflowException if the result is outside the long range.
            ITR7.Schedule115BBI.DeemedIncSec1023C_113 = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[0, 1].Value)));
            ITR7.Schedule115BBI.DeemedIncSec111B = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[1, 1].Value)));
            ITR7.Schedule115BBI.IncDeemedSec131c = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[2, 1].Value)));
            ITR7.Schedule115BBI.IncNotExemptSec131d = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[3, 1].Value)));
            ITR7.Schedule115BBI.IncNotExcludedSec111c = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[4, 1].Value)));
            ITR7.Schedule115BBI.IncAccInExcess = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[5, 1].Value)));
            // Total is taken as entered in row 6 and is not recomputed from rows 0 to 5, so the
            // sheet itself must hold the sum.
            ITR7.Schedule115BBI.Total = checked((long)Math.Round(Conversion.Val(spr115BBI_Sheet1.Cells[6, 1].Value)));
        }
    
        /// <summary>
        /// Builds ScheduleFSI with one detail entry per distinct column 0 text; column 1 gives the
        /// country code, 2 the tax id, 3 the income head, 4 to 7 the amounts for IncFrmOutsideInd,
        /// TaxPaidOutsideInd, TaxPayableinInd and TaxReliefinInd, 8 the DTAAReliefUs90or90A text,
        /// and 9 is scratch space for the processed marker.
        /// </summary>
        private void GenerateScheduleFSI(ref ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Running sums of columns 4 to 7 over the heads found for the current country; they
            // are reset for each new entry and become its TotalCountryWise.
            double Income;
            double TaxOutside;
            double TaxReliefin;
            double ReliefDTAA;
            string County;
            string Countycode;
            // j records whether the current scan found a matching row, so the zero-filled default
            // head is built only when it did not.
            int j;
            int R;
            // CompareString treats null as an empty string, so the schedule is built only when the
            // first cell of the sheet has text; otherwise ITR7.ScheduleFSI is left as it was.
            if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[0, 0].Text, null, false) != 0)
            {
                if ((sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0))
                {
                    // Replaces any earlier ScheduleFSI, so entries do not pile up across calls.
                    ITR7.ScheduleFSI = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson();
                    ITR7.ScheduleFSI.ScheduleFSIDtls = new List<ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson>();
                    // i is not declared in this method, so it is a member of the form shared with
                    // other code; the rows are read from 0 up to NonEmptyRowCount - 1.
                    for (i = 0; (i <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        Income = 0;
                        TaxOutside = 0;
                        TaxReliefin = 0;
                        ReliefDTAA = 0;
                        County = sprITR2SchdFSI_Sheet1.Cells[i, 9].Text;
                        // A row starts a new entry only if it names a country and has not yet been
                        // marked in column 9 by an earlier entry. Example: rows 0 and 2 name one
                        // country with heads House Property and Capital Gain; pass 0 builds the
                        // entry and marks both rows, so pass 2 skips row 2.
                        if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text , "" , false) != 0 && Operators.CompareString( County , "" , false) == 0)
                        {
                            ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson SchFSI = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson();
                            SchFSI.CountryName = Strings.Trim(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
                            // The untrimmed column 0 text is the grouping key and is compared
                            // case-sensitively, so a row differing only by a trailing space or
                            // letter case forms its own entry.
                            Countycode = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                            // The country code and tax id come from the starting row alone; later
                            // rows of the same country are not compared with them.
                            SchFSI.CountryCode = sprITR2SchdFSI_Sheet1.Cells[i, 1].Text;
                            SchFSI.TaxIdentificationNo = Strings.Trim(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text);
                            // Marks the starting row even if its head matches none of the four
                            // scans, so it is never taken as a start again.
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            j = 0;
                            // Scans from the starting row down for the first row of this country
                            // whose head is House Property; rows above i cannot be unmarked rows
                            // of this country, since such a row would have started the entry
                            // itself.
                            for (R = i; (R <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); R++)
                            {
                                string di;
                                di = sprITR2SchdFSI_Sheet1.Cells[R, 0].Text;
                                if (Operators.CompareString(Countycode , di , false) == 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[R, 3].Text, "House Property" , false ) == 0)
                                {
                                    j = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[R, 9].Text = "1";
                                    SchFSI.IncFromHP = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
                                    // Each amount is parsed with Val, passed through its string
                                    // form and converted to long for the head field, while the raw
                                    // double is added to the running sum used for the totals.
                                    SchFSI.IncFromHP.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 4].Value)));
                                    Income = Income + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 4].Value);
                                    SchFSI.IncFromHP.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 5].Value)));
                                    TaxOutside = TaxOutside + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 5].Value);
                                    SchFSI.IncFromHP.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 6].Value)));
                                    TaxReliefin = TaxReliefin + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 6].Value);
                                    SchFSI.IncFromHP.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 7].Value)));
                                    ReliefDTAA = ReliefDTAA + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 7].Value);
                                    SchFSI.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[R, 8].Text;
                                    // Only the first matching row per head is used; a second row
                                    // with the same country and head stays unmarked, so a later
                                    // outer pass starts another entry from it.
                                    break;
                                }
                            }
                            // When no row matched, the head is still emitted with zero amounts and
                            // the text "0", so every entry carries all four heads.
                            if (j == 0)
                            {
                                SchFSI.IncFromHP = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
                                SchFSI.IncFromHP.IncFrmOutsideInd = 0;
                                SchFSI.IncFromHP.TaxPaidOutsideInd = 0;
                                SchFSI.IncFromHP.TaxPayableinInd = 0;
                                SchFSI.IncFromHP.TaxReliefinInd = 0;
                                SchFSI.IncFromHP.DTAAReliefUs90or90A = "0";
                            }
                            j = 0;
                            // Same scan as above for the Business or Profession head, adding into
                            // the same running sums.
                            for (R = i; (R <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); R++)
                            {
                                string di;
                                di = sprITR2SchdFSI_Sheet1.Cells[R, 0].Text;
                                if (Operators.CompareString(Countycode , di , false) == 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[R, 3].Text , "Business or Profession" , false )== 0)
                                {
                                    j = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[R, 9].Text = "1";
                                    SchFSI.IncFromBusiness = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
                                    SchFSI.IncFromBusiness.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 4].Value)));
                                    Income = Income + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 4].Value);
                                    SchFSI.IncFromBusiness.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 5].Value)));
                                    TaxOutside = TaxOutside + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 5].Value);
                                    SchFSI.IncFromBusiness.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 6].Value)));
                                    TaxReliefin = TaxReliefin + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 6].Value);
                                    SchFSI.IncFromBusiness.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 7].Value)));
                                    ReliefDTAA = ReliefDTAA + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 7].Value);
                                    SchFSI.IncFromBusiness.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[R, 8].Text;
                                    break;
                                }
                            }
                            if (j == 0)
                            {
                                SchFSI.IncFromBusiness = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
                                SchFSI.IncFromBusiness.IncFrmOutsideInd = 0;
                                SchFSI.IncFromBusiness.TaxPaidOutsideInd = 0;
                                SchFSI.IncFromBusiness.TaxPayableinInd = 0;
                                SchFSI.IncFromBusiness.TaxReliefinInd = 0;
                                SchFSI.IncFromBusiness.DTAAReliefUs90or90A = "0";
                            }
                            j = 0;
                            // Same scan for the Capital Gain head.
                            for (R = i; (R <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); R++)
                            {
                                string di;
                                di = sprITR2SchdFSI_Sheet1.Cells[R, 0].Text;
                                if (Operators.CompareString(Countycode , di , false) == 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[R, 3].Text , "Capital Gain" , false) == 0)
                                {
                                    j = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[R, 9].Text = "1";
                                    SchFSI.IncCapGain = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
                                    SchFSI.IncCapGain.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 4].Value)));
                                    Income = Income + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 4].Value);
                                    SchFSI.IncCapGain.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 5].Value)));
                                    TaxOutside = TaxOutside + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 5].Value);
                                    SchFSI.IncCapGain.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 6].Value)));
                                    TaxReliefin = TaxReliefin + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 6].Value);
                                    SchFSI.IncCapGain.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 7].Value)));
                                    ReliefDTAA = ReliefDTAA + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 7].Value);
                                    SchFSI.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[R, 8].Text;
                                    break;
                                }
                            }
                            if (j == 0)
                            {
                                SchFSI.IncCapGain = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
                                SchFSI.IncCapGain.IncFrmOutsideInd = 0;
                                SchFSI.IncCapGain.TaxPaidOutsideInd = 0;
                                SchFSI.IncCapGain.TaxPayableinInd = 0;
                                SchFSI.IncCapGain.TaxReliefinInd = 0;
                                SchFSI.IncCapGain.DTAAReliefUs90or90A = "0";
                            }
                            j = 0;
                            // Same scan for the Other Sources head.
                            for (R = i; (R <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); R++)
                            {
                                string di;
                                di = sprITR2SchdFSI_Sheet1.Cells[R, 0].Text;
                                if (Operators.CompareString(Countycode , di , false) == 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[R, 3].Text, "Other Sources" , false) == 0)
                                {
                                    j = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[R, 9].Text = "1";
                                    SchFSI.IncOthSrc = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
                                    SchFSI.IncOthSrc.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 4].Value)));
                                    Income = Income + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 4].Value);
                                    SchFSI.IncOthSrc.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 5].Value)));
                                    TaxOutside = TaxOutside + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 5].Value);
                                    SchFSI.IncOthSrc.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 6].Value)));
                                    TaxReliefin = TaxReliefin + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 6].Value);
                                    SchFSI.IncOthSrc.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 7].Value)));
                                    ReliefDTAA = ReliefDTAA + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[R, 7].Value);
                                    SchFSI.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[R, 8].Text;
                                    break;
                                }
                            }
                            if (j == 0)
                            {
                                SchFSI.IncOthSrc = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
                                SchFSI.IncOthSrc.IncFrmOutsideInd = 0;
                                SchFSI.IncOthSrc.TaxPaidOutsideInd = 0;
                                SchFSI.IncOthSrc.TaxPayableinInd = 0;
                                SchFSI.IncOthSrc.TaxReliefinInd = 0;
                                SchFSI.IncOthSrc.DTAAReliefUs90or90A = "0";
                            }
                            // Totals are the rounded sums of the raw doubles, so they may differ
                            // from adding the per-head values when amounts have fractions: incomes
                            // of 1000.4 and 250.4 sum to 1250.8, giving a total of 1251.
                            SchFSI.TotalCountryWise = new ITR7U_25MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalCountryWiseJson();
                            SchFSI.TotalCountryWise.IncFrmOutsideInd = checked((long)Math.Round(Income));
                            SchFSI.TotalCountryWise.TaxPaidOutsideInd = checked((long)Math.Round(TaxOutside));
                            // Column 6 sums go to TaxPayableinInd and column 7 sums to
                            // TaxReliefinInd, matching the per-head fields filled from the same
                            // columns.
                            SchFSI.TotalCountryWise.TaxPayableinInd = checked((long)Math.Round(TaxReliefin));
                            SchFSI.TotalCountryWise.TaxReliefinInd = checked((long)Math.Round(ReliefDTAA));
                            // Entries are added in the order in which each country's first
                            // unmarked row appears in the sheet.
                            ITR7.ScheduleFSI.ScheduleFSIDtls.Add(SchFSI);
                        }
                    }
                }
                // Clears every column 9 marker so the sheet shows no scratch values and the next
                // call does not skip rows marked by this one; when NonEmptyRowCount is 0 the loop
                // does nothing.
                for (i = 0; (i <= sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = ""; 
                }
            }
        }
    }
}
