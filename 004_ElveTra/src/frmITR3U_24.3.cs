/*
 * Builds the foreign-income, tax-relief, foreign-asset, spouse-apportionment and
 * assets-and-liabilities parts of an ITR3 JSON object from the form's grid sheets, combo boxes and
 * text boxes. A single method fills them in a fixed order: Schedule FSI, Schedule TR1, Schedule
 * FA, Schedule 5A2014 and then Schedule AL. Each schedule has its own presence test, such as a
 * sheet having rows or a combo box reading exactly "Yes". Amounts are parsed with Conversion.Val
 * and turned into whole numbers, and dates are rewritten as yyyy-MM-dd text. The FSI pass writes a
 * temporary marker into column 9 of its grid and clears it before Schedule TR1 starts, so that
 * column is shared scratch state for the length of the call.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ITRJSon = BriteRex.API21.ITR3U_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills ITR3 in place and returns nothing. A schedule whose test fails is never assigned,
        /// so it keeps whatever value the object held on entry; it is not reset to null. Every row
        /// loop counts with a short and checked arithmetic, so a sheet with 32,768 or more rows
        /// makes the cast or the increment throw OverflowException. Numeric cells go through
        /// Conversion.Val, which reads only the leading number in the text. An empty or non-numeric
        /// cell therefore becomes 0 instead of raising an error, and "12abc" becomes 12.
        /// </summary>
        private void GenerateScheduleFSITRFA5A(ref ITRJSon.ITR3JSon ITR3)
        {
            // These four totals collect the unrounded Val results across the five income heads of
            // one country. They are reset at the top of every outer row. They are rounded only
            // once, when the country total is written, so a total can differ from the sum of the
            // rounded per-head figures.
            double totalIncome;
            double totalTaxPaid;
            double totalTaxPayable;
            double totalTaxRelief;
            string countryName;
            string rowCountry;
            int row;
            int found;
            int lastScanRow;
            // index and lastRow are reused by every loop in the method. Each loop sets both again
            // before use, so no loop depends on the values left by the one before it.
            short index = 0;
            // movableTotal is only ever added to by the movable-asset loop near the end. There it
            // serves only as a presence test for Schedule AL and is never written into the JSON.
            double movableTotal = default(double);
            short lastRow;

            // Holds the country entry being assembled. A new object is created for each starting
            // row, and it is added to the list only after all five heads and the country total
            // have been set.
            ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson fsiDetail;
            // Schedule FSI is built only when its grid has rows; otherwise ITR3.ScheduleFSI is
            // left untouched. The grid is read by column: 0 CountryName, 1
            // CountryCodeExcludingIndia, 2 TaxIdentificationNo, 3 the income head label, 4 to 7
            // IncFrmOutsideInd, TaxPaidOutsideInd, TaxPayableinInd and TaxReliefinInd, 8
            // DTAAReliefUs90or90A, and 9 the working marker.
            if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleFSI = new ITRJSon.ScheduleFSIJson();
                ITR3.ScheduleFSI.ScheduleFSIDtls = new List<ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson>();
                // lastRow is fixed once before the outer loop. Each head scan below reads
                // NonEmptyRowCount again for its own upper bound.
                lastRow = checked((short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1));
                index = 0;
                while (index <= lastRow)
                {
                    totalIncome = 0d;
                    totalTaxPaid = 0d;
                    totalTaxPayable = 0d;
                    totalTaxRelief = 0d;
                    // A row starts a new country entry only when column 0 has text and column 9 is
                    // still empty. Rows already claimed by an earlier head scan hold "1" in column
                    // 9 and are skipped, which is how several head rows for one country collapse
                    // into one entry. A row whose column 9 held any text before the call is
                    // skipped as well. The & operator evaluates both comparisons. CompareString
                    // with false compares case-sensitively and treats a null cell text as equal to
                    // an empty string.
                    if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[(int)index, 0].Text, "", false) != 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[(int)index, 9].Text, "", false) == 0)
                    {
                        fsiDetail = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson();
                        fsiDetail.CountryName = sprITR2SchdFSI_Sheet1.Cells[(int)index, 0].Text;
                        countryName = sprITR2SchdFSI_Sheet1.Cells[(int)index, 0].Text;
                        fsiDetail.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[(int)index, 1].Text;
                        fsiDetail.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[(int)index, 2].Text;
                        // The starting row is marked at once. If its column 3 label matches none
                        // of the five heads, it is still consumed here, and its amounts are never
                        // copied anywhere.
                        sprITR2SchdFSI_Sheet1.Cells[(int)index, 9].Text = "1";
                        found = 0;
                        // Each head scan starts at the current row and never earlier. By this
                        // point every earlier row that has a country name carries the marker. The
                        // scan itself does not test the marker, so starting at index is what keeps
                        // earlier rows from being matched again.
                        lastScanRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        for (row = index; row <= lastScanRow; row = checked(row + 1))
                        {
                            rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                            // The first row from here on with the same country name and exactly
                            // "Salary" in column 3 supplies this head, and break stops at that
                            // match. A second Salary row for the same country therefore stays
                            // unmarked and later starts a separate entry for that country.
                            // Matching is case-sensitive, so "salary" matches nothing and that
                            // row's amounts are dropped unless it is itself a starting row.
                            if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Salary", false) == 0)
                            {
                                found = 1;
                                // Marking the matched row stops the outer loop from starting
                                // another entry at it when the loop reaches that row later.
                                sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                fsiDetail.IncFromSal = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                // Each stored amount is rounded half-to-even by Math.Round before
                                // the checked cast, so 2.5 becomes 2 and 3.5 becomes 4. A value
                                // beyond the long range throws OverflowException. The running
                                // total on the next line adds the unrounded Val result instead.
                                fsiDetail.IncFromSal.IncFrmOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value))));
                                totalIncome = totalIncome + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value));
                                fsiDetail.IncFromSal.TaxPaidOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value))));
                                totalTaxPaid += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value));
                                fsiDetail.IncFromSal.TaxPayableinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value))));
                                totalTaxPayable += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value));
                                fsiDetail.IncFromSal.TaxReliefinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value))));
                                totalTaxRelief += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value));
                                fsiDetail.IncFromSal.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                break;
                            }
                        }

                        // When no row carries this head, a zero-filled object with an empty
                        // DTAAReliefUs90or90A is written. As a result, all five head objects are
                        // present in every country entry.
                        if (found == 0)
                        {
                            fsiDetail.IncFromSal = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            fsiDetail.IncFromSal.IncFrmOutsideInd = 0L;
                            fsiDetail.IncFromSal.TaxPaidOutsideInd = 0L;
                            fsiDetail.IncFromSal.TaxPayableinInd = 0L;
                            fsiDetail.IncFromSal.TaxReliefinInd = 0L;
                            fsiDetail.IncFromSal.DTAAReliefUs90or90A = "";
                        }

                        // found is reset before each head scan. Otherwise a Salary hit would leave
                        // it at 1 and suppress the zero-fill for House Property when no such row
                        // exists.
                        found = 0;
                        lastScanRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        for (row = index; row <= lastScanRow; row = checked(row + 1))
                        {
                            rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                            // The same first-match scan is used for the exact label "House
                            // Property"; its values go to IncFromHP and are added to the same four
                            // country totals.
                            if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "House Property", false) == 0)
                            {
                                found = 1;
                                sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                fsiDetail.IncFromHP = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                fsiDetail.IncFromHP.IncFrmOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value))));
                                totalIncome = totalIncome + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value));
                                fsiDetail.IncFromHP.TaxPaidOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value))));
                                totalTaxPaid += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value));
                                fsiDetail.IncFromHP.TaxPayableinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value))));
                                totalTaxPayable += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value));
                                fsiDetail.IncFromHP.TaxReliefinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value))));
                                totalTaxRelief += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value));
                                fsiDetail.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                break;
                            }
                        }

                        // This is the zero-fill for House Property, under the same rule as Salary:
                        // the object always exists, with zeros and an empty relief text.
                        if (found == 0)
                        {
                            fsiDetail.IncFromHP = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            fsiDetail.IncFromHP.IncFrmOutsideInd = 0L;
                            fsiDetail.IncFromHP.TaxPaidOutsideInd = 0L;
                            fsiDetail.IncFromHP.TaxPayableinInd = 0L;
                            fsiDetail.IncFromHP.TaxReliefinInd = 0L;
                            fsiDetail.IncFromHP.DTAAReliefUs90or90A = "";
                        }

                        // found is reset again so the Business or Profession result depends only
                        // on its own scan.
                        found = 0;
                        lastScanRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        for (row = index; row <= lastScanRow; row = checked(row + 1))
                        {
                            rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                            // The label must read exactly "Business or Profession", including the
                            // spaces and capitals, for the row's columns 4 to 8 to fill
                            // IncFromBusiness.
                            if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Business or Profession", false) == 0)
                            {
                                found = 1;
                                sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                fsiDetail.IncFromBusiness = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                fsiDetail.IncFromBusiness.IncFrmOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value))));
                                totalIncome = totalIncome + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value));
                                fsiDetail.IncFromBusiness.TaxPaidOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value))));
                                totalTaxPaid += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value));
                                fsiDetail.IncFromBusiness.TaxPayableinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value))));
                                totalTaxPayable += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value));
                                fsiDetail.IncFromBusiness.TaxReliefinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value))));
                                totalTaxRelief += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value));
                                fsiDetail.IncFromBusiness.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                break;
                            }
                        }

                        // With no Business or Profession row for the country, IncFromBusiness is
                        // written with zeros so the entry keeps all five heads.
                        if (found == 0)
                        {
                            fsiDetail.IncFromBusiness = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            fsiDetail.IncFromBusiness.IncFrmOutsideInd = 0L;
                            fsiDetail.IncFromBusiness.TaxPaidOutsideInd = 0L;
                            fsiDetail.IncFromBusiness.TaxPayableinInd = 0L;
                            fsiDetail.IncFromBusiness.TaxReliefinInd = 0L;
                            fsiDetail.IncFromBusiness.DTAAReliefUs90or90A = "";
                        }

                        // found is reset before the Capital Gain scan for the same reason as the
                        // earlier heads.
                        found = 0;
                        lastScanRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        for (row = index; row <= lastScanRow; row = checked(row + 1))
                        {
                            rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                            // Rows labelled exactly "Capital Gain" fill IncCapGain. Only the first
                            // such row at or after the starting row is used.
                            if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Capital Gain", false) == 0)
                            {
                                found = 1;
                                sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                fsiDetail.IncCapGain = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                fsiDetail.IncCapGain.IncFrmOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value))));
                                totalIncome = totalIncome + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value));
                                fsiDetail.IncCapGain.TaxPaidOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value))));
                                totalTaxPaid += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value));
                                fsiDetail.IncCapGain.TaxPayableinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value))));
                                totalTaxPayable += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value));
                                fsiDetail.IncCapGain.TaxReliefinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value))));
                                totalTaxRelief += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value));
                                fsiDetail.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                break;
                            }
                        }

                        // This is the zero-fill for IncCapGain when no Capital Gain row exists for
                        // the country.
                        if (found == 0)
                        {
                            fsiDetail.IncCapGain = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            fsiDetail.IncCapGain.IncFrmOutsideInd = 0L;
                            fsiDetail.IncCapGain.TaxPaidOutsideInd = 0L;
                            fsiDetail.IncCapGain.TaxPayableinInd = 0L;
                            fsiDetail.IncCapGain.TaxReliefinInd = 0L;
                            fsiDetail.IncCapGain.DTAAReliefUs90or90A = "";
                        }

                        // found is reset before the last head scan, for Other Sources.
                        found = 0;
                        lastScanRow = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        for (row = index; row <= lastScanRow; row = checked(row + 1))
                        {
                            rowCountry = sprITR2SchdFSI_Sheet1.Cells[row, 0].Text;
                            // The exact label "Other Sources" selects the row for IncOthSrc. It is
                            // the last of the five scans, so the totals are complete once it ends.
                            if (Operators.CompareString(countryName, rowCountry, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[row, 3].Text, "Other Sources", false) == 0)
                            {
                                found = 1;
                                sprITR2SchdFSI_Sheet1.Cells[row, 9].Text = "1";
                                fsiDetail.IncOthSrc = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                fsiDetail.IncOthSrc.IncFrmOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value))));
                                totalIncome = totalIncome + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 4].Value));
                                fsiDetail.IncOthSrc.TaxPaidOutsideInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value))));
                                totalTaxPaid += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 5].Value));
                                fsiDetail.IncOthSrc.TaxPayableinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value))));
                                totalTaxPayable += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 6].Value));
                                fsiDetail.IncOthSrc.TaxReliefinInd = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value))));
                                totalTaxRelief += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[row, 7].Value));
                                fsiDetail.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[row, 8].Text;
                                break;
                            }
                        }

                        // This is the zero-fill for IncOthSrc. After it, every head object has
                        // been assigned whether or not a matching row existed.
                        if (found == 0)
                        {
                            fsiDetail.IncOthSrc = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            fsiDetail.IncOthSrc.IncFrmOutsideInd = 0L;
                            fsiDetail.IncOthSrc.TaxPaidOutsideInd = 0L;
                            fsiDetail.IncOthSrc.TaxPayableinInd = 0L;
                            fsiDetail.IncOthSrc.TaxReliefinInd = 0L;
                            fsiDetail.IncOthSrc.DTAAReliefUs90or90A = "";
                        }

                        // The country total rounds the raw sums once. Example: Salary income
                        // 1000.4 and Other Sources income 200.4 are stored as 1000 and 200.
                        // totalIncome is 1200.8, so IncFrmOutsideInd here becomes 1201, not 1200.
                        fsiDetail.TotalCountryWise = new ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJSon();
                        fsiDetail.TotalCountryWise.IncFrmOutsideInd = checked((long)Math.Round(totalIncome));
                        fsiDetail.TotalCountryWise.TaxPaidOutsideInd = checked((long)Math.Round(totalTaxPaid));
                        fsiDetail.TotalCountryWise.TaxPayableinInd = checked((long)Math.Round(totalTaxPayable));
                        fsiDetail.TotalCountryWise.TaxReliefinInd = checked((long)Math.Round(totalTaxRelief));
                        // One entry is added for each starting row. The entries follow the order
                        // in which each country first appears unclaimed in the grid.
                        ITR3.ScheduleFSI.ScheduleFSIDtls.Add(fsiDetail);
                    }

                    index = checked((short)(index + 1));
                }
            }

            // Clears the column 9 markers on every row, whether or not FSI was built, so the next
            // call starts with all rows unclaimed. Without this step, a second generation would
            // skip every row claimed by the first and emit no FSI entries. With an empty grid,
            // lastRow is -1 and the loop body never runs.
            lastRow = checked((short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1));
            index = 0;
            while (index <= lastRow)
            {
                sprITR2SchdFSI_Sheet1.Cells[(int)index, 9].Text = "";
                index = checked((short)(index + 1));
            }

            // Schedule TR1 is built only when its grid has rows. Every row in range is copied with
            // no filtering: 0 CountryName, 1 CountryCodeExcludingIndia, 2 TaxIdentificationNo, 3
            // TaxPaidOutsideIndia, 4 TaxReliefOutsideIndia, 5 ReliefClaimedUsSection.
            if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleTR1 = new ITRJSon.ScheduleTR1Json();
                ITR3.ScheduleTR1.ScheduleTR = new List<ITRJSon.ScheduleTR1Json.ScheduleTRJson>();
                lastRow = checked((short)(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1));
                index = 0;
                while (index <= lastRow)
                {
                    var scheduleTR1Json = new ITRJSon.ScheduleTR1Json.ScheduleTRJson();
                    scheduleTR1Json.CountryName = sprITR2SchdTR_Sheet1.Cells[(int)index, 0].Text;
                    scheduleTR1Json.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[(int)index, 1].Text;
                    scheduleTR1Json.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[(int)index, 2].Text;
                    // Both amounts are rounded half-to-even and checked-cast to long. A blank cell
                    // yields 0 through Val.
                    scheduleTR1Json.TaxPaidOutsideIndia = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[(int)index, 3].Value))));
                    scheduleTR1Json.TaxReliefOutsideIndia = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[(int)index, 4].Value))));
                    // ReliefClaimedUsSection is assigned only when column 5 has text. Otherwise
                    // the property keeps the value a new ScheduleTRJson starts with.
                    if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[(int)index, 5].Text, "", false) != 0)
                    {
                        scheduleTR1Json.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[(int)index, 5].Text;
                    }

                    ITR3.ScheduleTR1.ScheduleTR.Add(scheduleTR1Json);
                    index = checked((short)(index + 1));
                }
                // The four TR1 totals are read from form text boxes rather than summed from the
                // rows above. The boxes must therefore already hold the figures to report, and a
                // blank box gives 0.
                ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia = checked((long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text)));
                ITR3.ScheduleTR1.TotalTaxReliefOutsideIndia = checked((long)Math.Round(Conversion.Val(txtTxReliefUS90A.Text)));
                ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA = checked((long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text)));
                ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = checked((long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text)));
                // The flag is "YES" when the combo text is exactly "Yes", which is a
                // case-sensitive test, and only in that case are AmtTaxRefunded and
                // AssmtYrTaxRelief filled. For any other combo text, the flag still becomes "YES"
                // when the refund box parses to a non-zero number, but that branch does not copy
                // the refund amount or the year. In every other case the flag is "NO".
                if (Operators.CompareString(cboTR.Text, "Yes", false) == 0)
                {
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                    ITR3.ScheduleTR1.AmtTaxRefunded = checked((long)Math.Round(Conversion.Val(txtTotalTaxRefund.Text)));
                    ITR3.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
                }
                else if (Conversion.Val(txtTotalTaxRefund.Text) != 0d)
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                else
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
            }

            // Schedule FA is created when any one of the ten foreign-asset sheets has rows; the
            // non-short-circuit | evaluates all ten counts. Each sub-list below has its own test,
            // so a sheet without rows leaves its list unassigned. The custodial-account list is
            // the exception.
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleFA = new ITRJSon.ScheduleFAJson();
                // Bank rows are read by column: 0 country, 1 code, 2 bank name and 3 address (both
                // trimmed), 4 ZipCode, 5 account number, 6 OwnerStatus, 7 opening date, and 8 to
                // 10 the peak balance, the closing balance and IntrstAccured.
                if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.ScheduleFA.DetailsForiegnBank = new List<ITRJSon.ScheduleFAJson.DetailsForiegnBankJson>();
                    lastRow = checked((short)(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1));
                    index = 0;
                    while (index <= lastRow)
                    {
                        var detailsForiegnBankJson = new ITRJSon.ScheduleFAJson.DetailsForiegnBankJson();
                        detailsForiegnBankJson.CountryName = sprSchITR2FAA_Sheet1.Cells[(int)index, 0].Text;
                        detailsForiegnBankJson.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[(int)index, 1].Text;
                        detailsForiegnBankJson.Bankname = sprSchITR2FAA_Sheet1.Cells[(int)index, 2].Text.Trim();
                        detailsForiegnBankJson.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[(int)index, 3].Text.Trim();
                        detailsForiegnBankJson.ZipCode = sprSchITR2FAA_Sheet1.Cells[(int)index, 4].Text;
                        detailsForiegnBankJson.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[(int)index, 5].Text;
                        // OwnerStatus is taken from the cell's Value converted to a string, not
                        // from its displayed Text. The two can differ for cells whose Value is not
                        // the text shown.
                        detailsForiegnBankJson.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[(int)index, 6].Value);
                        // A date is kept only when IsDate accepts the cell text. The text is then
                        // parsed by Conversions.ToDate and written back in the yyyy-MM-dd pattern,
                        // whatever form it was typed in. Text that is not a date becomes an empty
                        // string instead of raising an error. Every date column in Schedule FA
                        // follows this rule.
                        if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[(int)index, 7].Text))
                            detailsForiegnBankJson.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[(int)index, 7].Text).ToString("yyyy-MM-dd");
                        else
                            detailsForiegnBankJson.AccOpenDate = "";
                        // The three balances use the same half-to-even rounding and checked cast
                        // as the FSI amounts.
                        detailsForiegnBankJson.PeakBalanceDuringYear = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[(int)index, 8].Value))));
                        detailsForiegnBankJson.ClosingBalance = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[(int)index, 9].Value))));
                        detailsForiegnBankJson.IntrstAccured = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[(int)index, 10].Value))));
                        ITR3.ScheduleFA.DetailsForiegnBank.Add(detailsForiegnBankJson);
                        index = checked((short)(index + 1));
                    }
                }
                // The custodial-account list is assigned whenever Schedule FA exists, with no test
                // of its own. When its sheet is empty, lastRow is -1 and the list stays empty. The
                // braces that follow only form a block, so every later sub-schedule runs in
                // sequence inside it.
                ITR3.ScheduleFA.DtlsForeignCustodialAcc = new List<ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson>();
                {
                    lastRow = checked((short)(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1));
                    index = 0;
                    while (index <= lastRow)
                    {
                        // Custodial rows follow the bank layout for columns 0 to 9. Column 10 is
                        // GrossAmtPaidCredited and column 11 NatureOfAmount, and both Status and
                        // NatureOfAmount are taken from the cell Value.
                        var dtlsForeignCustodialAccJson = new ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson();
                        dtlsForeignCustodialAccJson.CountryName = sprSchITR2FA2_Sheet1.Cells[(int)index, 0].Text;
                        dtlsForeignCustodialAccJson.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[(int)index, 1].Text;
                        dtlsForeignCustodialAccJson.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[(int)index, 2].Text.Trim();
                        dtlsForeignCustodialAccJson.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[(int)index, 3].Text.Trim();
                        dtlsForeignCustodialAccJson.ZipCode = sprSchITR2FA2_Sheet1.Cells[(int)index, 4].Text;
                        dtlsForeignCustodialAccJson.AccountNumber = sprSchITR2FA2_Sheet1.Cells[(int)index, 5].Text;
                        dtlsForeignCustodialAccJson.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[(int)index, 6].Value);
                        if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[(int)index, 7].Text))
                            dtlsForeignCustodialAccJson.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[(int)index, 7].Text).ToString("yyyy-MM-dd");
                        else
                            dtlsForeignCustodialAccJson.AccOpenDate = "";
                        dtlsForeignCustodialAccJson.PeakBalanceDuringPeriod = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[(int)index, 8].Value))));
                        dtlsForeignCustodialAccJson.ClosingBalance = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[(int)index, 9].Value))));
                        dtlsForeignCustodialAccJson.GrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[(int)index, 10].Value))));
                        dtlsForeignCustodialAccJson.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[(int)index, 11].Value);
                        ITR3.ScheduleFA.DtlsForeignCustodialAcc.Add(dtlsForeignCustodialAccJson);
                        index = checked((short)(index + 1));
                    }
                    // Equity and debt interest rows: column 5 NatureOfEntity, 6 the acquiring
                    // date, and 7 to 11 the initial investment, the peak balance, the closing
                    // balance, the gross amount paid or credited and the gross proceeds.
                    if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DtlsForeignEquityDebtInterest = new List<ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
                        lastRow = checked((short)(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var dtlsForeignEquityDebtInterestJson = new ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
                            dtlsForeignEquityDebtInterestJson.CountryName = sprSchITR2FA3_Sheet1.Cells[(int)index, 0].Text;
                            dtlsForeignEquityDebtInterestJson.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[(int)index, 1].Text;
                            dtlsForeignEquityDebtInterestJson.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[(int)index, 2].Text.Trim();
                            dtlsForeignEquityDebtInterestJson.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[(int)index, 3].Text.Trim();
                            dtlsForeignEquityDebtInterestJson.ZipCode = sprSchITR2FA3_Sheet1.Cells[(int)index, 4].Text;
                            dtlsForeignEquityDebtInterestJson.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[(int)index, 5].Text;
                            if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[(int)index, 6].Text))
                                dtlsForeignEquityDebtInterestJson.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[(int)index, 6].Text).ToString("yyyy-MM-dd");
                            else
                                dtlsForeignEquityDebtInterestJson.InterestAcquiringDate = "";
                            dtlsForeignEquityDebtInterestJson.InitialValOfInvstmnt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[(int)index, 7].Value))));
                            dtlsForeignEquityDebtInterestJson.PeakBalanceDuringPeriod = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[(int)index, 8].Value))));
                            dtlsForeignEquityDebtInterestJson.ClosingBalance = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[(int)index, 9].Value))));
                            dtlsForeignEquityDebtInterestJson.TotGrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[(int)index, 10].Value))));
                            dtlsForeignEquityDebtInterestJson.TotGrossProceeds = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[(int)index, 11].Value))));
                            ITR3.ScheduleFA.DtlsForeignEquityDebtInterest.Add(dtlsForeignEquityDebtInterestJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // Cash-value insurance rows have no account number or status. Column 5 is the
                    // contract date, and columns 6 and 7 are the cash or surrender value and the
                    // gross amount paid or credited.
                    if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR3.ScheduleFA.DtlsForeignCashValueInsurance = new List<ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
                        lastRow = checked((short)(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var dtlsForeignCashValueInsuranceJson = new ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
                            dtlsForeignCashValueInsuranceJson.CountryName = sprSchITR2FA4_Sheet1.Cells[(int)index, 0].Text;
                            dtlsForeignCashValueInsuranceJson.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[(int)index, 1].Text;
                            dtlsForeignCashValueInsuranceJson.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[(int)index, 2].Text.Trim();
                            dtlsForeignCashValueInsuranceJson.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[(int)index, 3].Text.Trim();
                            dtlsForeignCashValueInsuranceJson.ZipCode = sprSchITR2FA4_Sheet1.Cells[(int)index, 4].Text;
                            if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[(int)index, 5].Text))
                                dtlsForeignCashValueInsuranceJson.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[(int)index, 5].Text).ToString("yyyy-MM-dd");
                            else
                                dtlsForeignCashValueInsuranceJson.ContractDate = "";
                            dtlsForeignCashValueInsuranceJson.CashValOrSurrenderVal = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA4_Sheet1.Cells[(int)index, 6].Value))));
                            dtlsForeignCashValueInsuranceJson.TotGrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA4_Sheet1.Cells[(int)index, 7].Value))));
                            ITR3.ScheduleFA.DtlsForeignCashValueInsurance.Add(dtlsForeignCashValueInsuranceJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // Financial-interest rows put ZipCode in column 13, after all the other
                    // fields. NatureOfEntity is assigned only when column 2 has text, so an empty
                    // cell leaves the property at its initial value rather than an empty string.
                    if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsFinancialInterest = new List<ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson>();
                        lastRow = checked((short)(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var detailsFinancialInterestJson = new ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson();
                            detailsFinancialInterestJson.CountryName = sprITR2SchFAB_Sheet1.Cells[(int)index, 0].Text;
                            detailsFinancialInterestJson.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[(int)index, 1].Text;
                            detailsFinancialInterestJson.ZipCode = sprITR2SchFAB_Sheet1.Cells[(int)index, 13].Text;
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[(int)index, 2].Text, "", false) != 0)
                            {
                                detailsFinancialInterestJson.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[(int)index, 2].Text.Trim();
                            }

                            detailsFinancialInterestJson.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[(int)index, 3].Text;
                            detailsFinancialInterestJson.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[(int)index, 4].Text;
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[(int)index, 5].Text, "", false) != 0)
                            {
                                // NatureOfInt takes the cell Value once the Text is non-empty. An
                                // empty cell gives an explicit empty string.
                                detailsFinancialInterestJson.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[(int)index, 5].Value);
                            }
                            else
                            {
                                detailsFinancialInterestJson.NatureOfInt = "";
                            }

                            if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[(int)index, 6].Text))
                                detailsFinancialInterestJson.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[(int)index, 6].Text).ToString("yyyy-MM-dd");
                            else
                                detailsFinancialInterestJson.DateHeld = "";
                            // These amounts take a different path from the checked rounding used
                            // elsewhere. The Val result is formatted as a string and converted
                            // back with Conversions.ToLong, so the outcome follows that
                            // conversion's rules for string input rather than Math.Round with a
                            // checked cast. The same pattern recurs in the FAC, FAD, FAE, FAF and
                            // FAG amounts.
                            detailsFinancialInterestJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[(int)index, 7].Value))));
                            detailsFinancialInterestJson.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[(int)index, 8].Value))));
                            detailsFinancialInterestJson.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[(int)index, 9].Text);
                            detailsFinancialInterestJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[(int)index, 10].Value))));
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[(int)index, 11].Text, "", false) != 0)
                            {
                                // IncTaxSch is read from the cell Value when column 11 shows text.
                                // Otherwise it is an empty string, and IncTaxSchNo on the next
                                // line is trimmed text in every case.
                                detailsFinancialInterestJson.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[(int)index, 11].Value);
                            }
                            else
                            {
                                detailsFinancialInterestJson.IncTaxSch = "";
                            }

                            detailsFinancialInterestJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[(int)index, 12].Text.Trim());
                            ITR3.ScheduleFA.DetailsFinancialInterest.Add(detailsFinancialInterestJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // Immovable-property rows put ZipCode in column 11. AddressOfProperty is
                    // assigned only when column 2 has text, while Ownership falls back to an empty
                    // string.
                    if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsImmovableProperty = new List<ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson>();
                        lastRow = checked((short)(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var detailsImmovablePropertyJson = new ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson();
                            detailsImmovablePropertyJson.CountryName = sprITR2SchFAC_Sheet1.Cells[(int)index, 0].Text;
                            detailsImmovablePropertyJson.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[(int)index, 1].Text;
                            detailsImmovablePropertyJson.ZipCode = sprITR2SchFAC_Sheet1.Cells[(int)index, 11].Text;
                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[(int)index, 2].Text, "", false) != 0)
                            {
                                detailsImmovablePropertyJson.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[(int)index, 2].Text;
                            }

                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[(int)index, 3].Text, "", false) != 0)
                            {
                                detailsImmovablePropertyJson.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[(int)index, 3].Value);
                            }
                            else
                            {
                                detailsImmovablePropertyJson.Ownership = "";
                            }

                            // The acquisition date uses the same IsDate test and yyyy-MM-dd
                            // output, with an empty string when the text is not a date.
                            if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[(int)index, 4].Text))
                                detailsImmovablePropertyJson.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[(int)index, 4].Text).ToString("yyyy-MM-dd");
                            else
                                detailsImmovablePropertyJson.DateOfAcq = "";

                            // Column 5 is TotalInvestment, 6 IncDrvProperty, 7 NatureOfInc
                            // (trimmed) and 8 IncTaxAmt. All the amounts go through the string
                            // round trip described for the financial-interest rows.
                            detailsImmovablePropertyJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[(int)index, 5].Value))));
                            detailsImmovablePropertyJson.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[(int)index, 6].Value))));
                            detailsImmovablePropertyJson.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[(int)index, 7].Text);
                            detailsImmovablePropertyJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[(int)index, 8].Value))));
                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[(int)index, 9].Text, "", false) != 0)
                            {
                                detailsImmovablePropertyJson.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[(int)index, 9].Value);
                            }
                            else
                            {
                                detailsImmovablePropertyJson.IncTaxSch = "";
                            }

                            detailsImmovablePropertyJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[(int)index, 10].Text);
                            ITR3.ScheduleFA.DetailsImmovableProperty.Add(detailsImmovablePropertyJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // Other-asset rows use the same layout as immovable property: ZipCode in
                    // column 11, NatureOfAsset in column 2, and columns 3 to 10 for ownership
                    // through the schedule number.
                    if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsOthAssets = new List<ITRJSon.ScheduleFAJson.DetailsOthAssetsJson>();
                        lastRow = checked((short)(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var detailsOthAssetsJson = new ITRJSon.ScheduleFAJson.DetailsOthAssetsJson();
                            detailsOthAssetsJson.CountryName = sprITR2SchFAD_Sheet1.Cells[(int)index, 0].Text;
                            detailsOthAssetsJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[(int)index, 1].Text);
                            detailsOthAssetsJson.ZipCode = sprITR2SchFAD_Sheet1.Cells[(int)index, 11].Text;
                            detailsOthAssetsJson.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[(int)index, 2].Text;
                            // Ownership
                            if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[(int)index, 3].Text, "", false) != 0)
                            {
                                detailsOthAssetsJson.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[(int)index, 3].Value);
                            }
                            else
                            {
                                detailsOthAssetsJson.Ownership = "";
                            }
                            // Date Acqusition
                            if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[(int)index, 4].Text))
                                detailsOthAssetsJson.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[(int)index, 4].Text).ToString("yyyy-MM-dd");
                            else
                                detailsOthAssetsJson.DateOfAcq = "";
                            // Total Investment Made
                            detailsOthAssetsJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[(int)index, 5].Value))));
                            // AMount derived from Invest
                            detailsOthAssetsJson.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[(int)index, 6].Value))));
                            // Income Accruing
                            detailsOthAssetsJson.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[(int)index, 7].Text);
                            // IncTaxAmt comes from column 8 through the string round trip.
                            // IncTaxSch falls back to an empty string when column 9 is blank.
                            detailsOthAssetsJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[(int)index, 8].Value))));
                            if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[(int)index, 9].Text, "", false) != 0)
                            {
                                detailsOthAssetsJson.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[(int)index, 9].Value);
                            }
                            else
                            {
                                detailsOthAssetsJson.IncTaxSch = "";
                            }

                            detailsOthAssetsJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[(int)index, 10].Text);
                            ITR3.ScheduleFA.DetailsOthAssets.Add(detailsOthAssetsJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // Signing-authority rows begin with the institution name and address in
                    // columns 0 and 1. Country, code and ZipCode sit at the end, in columns 10 to
                    // 12, and every text field is trimmed.
                    if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
                        lastRow = checked((short)(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var detailsOfAccntsHvngSigningAuthJson = new ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
                            detailsOfAccntsHvngSigningAuthJson.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[(int)index, 0].Text);
                            detailsOfAccntsHvngSigningAuthJson.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[(int)index, 1].Text);
                            detailsOfAccntsHvngSigningAuthJson.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[(int)index, 10].Text);
                            detailsOfAccntsHvngSigningAuthJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[(int)index, 11].Text);
                            detailsOfAccntsHvngSigningAuthJson.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[(int)index, 12].Text);
                            detailsOfAccntsHvngSigningAuthJson.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[(int)index, 2].Text);
                            detailsOfAccntsHvngSigningAuthJson.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[(int)index, 3].Text);
                            detailsOfAccntsHvngSigningAuthJson.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[(int)index, 4].Value))));
                            // IncAccuredTaxFlag defaults to "N" when column 5 is blank rather than
                            // being left empty. The trust and other-source rows below use the same
                            // default for their IncDrvTaxFlag.
                            if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[(int)index, 5].Text, "", false) != 0)
                            {
                                detailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[(int)index, 5].Value);
                            }
                            else
                            {
                                detailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag = "N";
                            }

                            // Columns 6 and 7 supply IncAccuredInAcc and IncOfferedAmt. Columns 8
                            // and 9 supply the offered schedule and its number, with an empty
                            // schedule when column 8 is blank.
                            detailsOfAccntsHvngSigningAuthJson.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[(int)index, 6].Value))));
                            detailsOfAccntsHvngSigningAuthJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[(int)index, 7].Value))));
                            if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[(int)index, 8].Text, "", false) != 0)
                            {
                                detailsOfAccntsHvngSigningAuthJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[(int)index, 8].Value);
                            }
                            else
                            {
                                detailsOfAccntsHvngSigningAuthJson.IncOfferedSch = "";
                            }

                            detailsOfAccntsHvngSigningAuthJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[(int)index, 9].Text);
                            ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(detailsOfAccntsHvngSigningAuthJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // Trust rows use the widest layout. Column 0 and 1 hold the country and code,
                    // 2 to 9 hold the names and addresses of the trust, other trustees, settlor
                    // and beneficiaries, 10 the date, 11 the flag, 12 to 15 the income and offered
                    // fields, and 16 ZipCode.
                    if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
                        lastRow = checked((short)(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var detailsOfTrustOutIndiaTrusteeJson = new ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
                            detailsOfTrustOutIndiaTrusteeJson.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 0].Text);
                            detailsOfTrustOutIndiaTrusteeJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 1].Text);
                            detailsOfTrustOutIndiaTrusteeJson.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 16].Text);
                            detailsOfTrustOutIndiaTrusteeJson.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 2].Text);
                            detailsOfTrustOutIndiaTrusteeJson.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 3].Text);
                            detailsOfTrustOutIndiaTrusteeJson.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 4].Text);
                            detailsOfTrustOutIndiaTrusteeJson.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 5].Text);
                            detailsOfTrustOutIndiaTrusteeJson.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 6].Text);
                            detailsOfTrustOutIndiaTrusteeJson.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 7].Text);
                            detailsOfTrustOutIndiaTrusteeJson.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 8].Text);
                            detailsOfTrustOutIndiaTrusteeJson.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 9].Text);
                            if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[(int)index, 10].Text))
                                detailsOfTrustOutIndiaTrusteeJson.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[(int)index, 10].Text).ToString("yyyy-MM-dd");
                            else
                                detailsOfTrustOutIndiaTrusteeJson.DateHeld = "";

                            if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[(int)index, 11].Text, "", false) != 0)
                            {
                                detailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[(int)index, 11].Value);
                            }
                            else
                            {
                                // A blank flag cell becomes "N", so the JSON always carries a flag
                                // value for each trust row.
                                detailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag = "N";
                            }

                            detailsOfTrustOutIndiaTrusteeJson.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAF_Sheet1.Cells[(int)index, 12].Value))));
                            detailsOfTrustOutIndiaTrusteeJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAF_Sheet1.Cells[(int)index, 13].Value))));
                            if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[(int)index, 14].Text, "", false) != 0)
                            {
                                detailsOfTrustOutIndiaTrusteeJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[(int)index, 14].Value);
                            }
                            else
                            {
                                detailsOfTrustOutIndiaTrusteeJson.IncOfferedSch = "";
                            }

                            detailsOfTrustOutIndiaTrusteeJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[(int)index, 15].Text);
                            ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(detailsOfTrustOutIndiaTrusteeJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // Other-source income rows put ZipCode in column 10. Columns 2 to 9 hold the
                    // person's name and address, IncDerived, NatureOfInc, the flag, the offered
                    // amount and the schedule fields.
                    if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
                        lastRow = checked((short)(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var detailsOfOthSourcesIncOutsideIndiaJson = new ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
                            detailsOfOthSourcesIncOutsideIndiaJson.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[(int)index, 0].Text);
                            detailsOfOthSourcesIncOutsideIndiaJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[(int)index, 1].Text);
                            detailsOfOthSourcesIncOutsideIndiaJson.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[(int)index, 10].Text);
                            detailsOfOthSourcesIncOutsideIndiaJson.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[(int)index, 2].Text);
                            detailsOfOthSourcesIncOutsideIndiaJson.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[(int)index, 3].Text);
                            detailsOfOthSourcesIncOutsideIndiaJson.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAG_Sheet1.Cells[(int)index, 4].Value))));
                            detailsOfOthSourcesIncOutsideIndiaJson.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[(int)index, 5].Text);
                            if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[(int)index, 6].Text, "", false) != 0)
                            {
                                detailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[(int)index, 6].Value);
                            }
                            else
                            {
                                detailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag = "N";
                            }

                            // IncOfferedAmt here uses Math.Round with a checked cast, while
                            // IncDerived in the same row uses the string round trip. The two
                            // amounts can therefore convert differently for the same input.
                            detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAG_Sheet1.Cells[(int)index, 7].Value))));
                            if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[(int)index, 8].Text, "", false) != 0)
                            {
                                detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[(int)index, 8].Value);
                            }
                            else
                            {
                                detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch = "";
                            }

                            detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[(int)index, 9].Text);
                            ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(detailsOfOthSourcesIncOutsideIndiaJson);
                            index = checked((short)(index + 1));
                        }
                    }
                }
            }

            // Schedule 5A2014 is written only when the combo text is exactly "Yes". The sheet is
            // read by fixed cell positions, not by rows in range: name at row 0 column 2, PAN at
            // row 1 column 2 and Aadhaar at row 1 column 4.
            if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0)
            {
                ITR3.Schedule5A2014 = new ITRJSon.Schedule5A2014Json();
                ITR3.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
                ITR3.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
                ITR3.Schedule5A2014.AadhaarOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 4].Text;
                // Rows 3 to 6 feed the house-property, business, capital-gain and other-sources
                // heads in that order. Within each row, columns 2 to 5 map to IncRecvdUndHead,
                // AmtApprndOfSpouse, AmtTDSDeducted and TDSApprndOfSpouse.
                ITR3.Schedule5A2014.HPHeadIncome = new ITRJSon.Schedule5A2014Json.Sch5AIncType();
                ITR3.Schedule5A2014.HPHeadIncome.IncRecvdUndHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[3, 2].Value))));
                ITR3.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[3, 3].Value))));
                ITR3.Schedule5A2014.HPHeadIncome.AmtTDSDeducted = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[3, 4].Value))));
                ITR3.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[3, 5].Value))));
                ITR3.Schedule5A2014.BusHeadIncome = new ITRJSon.Schedule5A2014Json.Sch5AIncType();
                ITR3.Schedule5A2014.BusHeadIncome.IncRecvdUndHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[4, 2].Value))));
                ITR3.Schedule5A2014.BusHeadIncome.AmtApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[4, 3].Value))));
                ITR3.Schedule5A2014.BusHeadIncome.AmtTDSDeducted = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[4, 4].Value))));
                ITR3.Schedule5A2014.BusHeadIncome.TDSApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[4, 5].Value))));
                ITR3.Schedule5A2014.CapGainHeadIncome = new ITRJSon.Schedule5A2014Json.Sch5AIncType();
                ITR3.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[5, 2].Value))));
                ITR3.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[5, 3].Value))));
                ITR3.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[5, 4].Value))));
                ITR3.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[5, 5].Value))));
                ITR3.Schedule5A2014.OtherSourcesHeadIncome = new ITRJSon.Schedule5A2014Json.Sch5AIncType();
                ITR3.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[6, 2].Value))));
                ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[6, 3].Value))));
                ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[6, 4].Value))));
                ITR3.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[6, 5].Value))));
                // The totals are copied from row 7 as they stand in the sheet. They are not
                // recomputed from rows 3 to 6, so the sheet must already hold consistent sums.
                ITR3.Schedule5A2014.TotalHeadIncome = new ITRJSon.Schedule5A2014Json.Sch5AIncType();
                ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[7, 2].Value))));
                ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[7, 3].Value))));
                ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[7, 4].Value))));
                ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[7, 5].Value))));
            }

            {
                // Sums column 1 over every row in range of the movable-asset sheet. Only whether
                // the sum is non-zero matters, so entries that cancel out, such as 100 and -100,
                // count as no movable assets.
                lastRow = checked((short)(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1));
                index = 0;
                while (index <= lastRow)
                {
                    movableTotal = movableTotal + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[(int)index, 1].Value));
                    index = checked((short)(index + 1));
                }

                // Schedule AL is written when any one of four conditions holds. The balance total
                // income exceeds 5,000,000, the liability box parses to non-zero, the movable sum
                // is non-zero, or the immovable sheet has rows. All four are evaluated because |
                // does not short-circuit.
                if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000d | Conversion.Val(txtScheduleAL.Text) != 0 | movableTotal != 0 | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.ScheduleAL = new ITRJSon.ScheduleALJson();
                    // Immovable rows: 0 Description, 1 to 5 residence number, name, road, locality
                    // and city, 6 state, 7 country text, 8 pin or zip, and 9 Amount. ResidenceName
                    // is assigned only when column 2 has text.
                    if (sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR3.ScheduleAL.ImmovableDetails = new List<ITRJSon.ScheduleALJson.ImmovableDetailsJson>();
                        lastRow = checked((short)(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var immovableDetailsJson = new ITRJSon.ScheduleALJson.ImmovableDetailsJson();
                            immovableDetailsJson.Description = sprImmovableAsset_Sheet1.Cells[(int)index, 0].Text.Trim();
                            immovableDetailsJson.AddressAL = new ITRJSon.ScheduleALJson.AddressALJson();
                            immovableDetailsJson.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[(int)index, 1].Text;
                            if (Operators.CompareString(sprImmovableAsset_Sheet1.Cells[(int)index, 2].Text, "", false) != 0)
                            {
                                immovableDetailsJson.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[(int)index, 2].Text;
                            }

                            immovableDetailsJson.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[(int)index, 3].Text;
                            immovableDetailsJson.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[(int)index, 4].Text;
                            immovableDetailsJson.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[(int)index, 5].Text;
                            // The state cell text is passed through TPITRMod1.EncodeState, and its
                            // result is stored as StateCode.
                            immovableDetailsJson.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[(int)index, 6].Text);
                            // The country cell is split on "-", and the piece after the first
                            // hyphen becomes CountryCode. For "X-91" the code is "91", so column 8
                            // is parsed into the numeric PinCode. Any other code stores column 8
                            // unchanged as ZipCode text. For "A-B-C" only "B" is taken.
                            if (sprImmovableAsset_Sheet1.Cells[(int)index, 7].Text.Contains("-"))
                            {
                                immovableDetailsJson.AddressAL.CountryCode = Strings.Split(sprImmovableAsset_Sheet1.Cells[(int)index, 7].Text, "-")[1];
                                if (Operators.CompareString(Strings.Split(sprImmovableAsset_Sheet1.Cells[(int)index, 7].Text, "-")[1], "91", false) != 0)
                                {
                                    immovableDetailsJson.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[(int)index, 8].Text;
                                }
                                else
                                {
                                    immovableDetailsJson.AddressAL.PinCode = checked((long)Math.Round(Conversion.Val(sprImmovableAsset_Sheet1.Cells[(int)index, 8].Text)));
                                }
                            }
                            else
                            {
                                // Without a hyphen, CountryCode is an empty string, but column 8
                                // is still parsed as a numeric PinCode.
                                immovableDetailsJson.AddressAL.CountryCode = "";
                                immovableDetailsJson.AddressAL.PinCode = checked((long)Math.Round(Conversion.Val(sprImmovableAsset_Sheet1.Cells[(int)index, 8].Text)));
                            }

                            // Amount is converted straight from the cell text without Val. Text
                            // that does not convert as a number, including an empty cell, makes
                            // Conversions.ToLong throw InvalidCastException.
                            immovableDetailsJson.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[(int)index, 9].Text);
                            ITR3.ScheduleAL.ImmovableDetails.Add(immovableDetailsJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // Movable assets are read from fixed rows of column 1: rows 5 to 9 for
                    // deposits, shares, insurance, loans and cash, and rows 1 to 3 for jewellery,
                    // art and vehicles. Rows 0 and 4 are included in movableTotal but are not
                    // copied into any field here.
                    ITR3.ScheduleAL.MovableAsset = new ITRJSon.ScheduleALJson.MovableAssetJson();
                    ITR3.ScheduleAL.MovableAsset.DepositsInBank = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[5, 1].Value))));
                    ITR3.ScheduleAL.MovableAsset.SharesAndSecurities = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[6, 1].Value))));
                    ITR3.ScheduleAL.MovableAsset.InsurancePolicies = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[7, 1].Value))));
                    ITR3.ScheduleAL.MovableAsset.LoansAndAdvancesGiven = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[8, 1].Value))));
                    ITR3.ScheduleAL.MovableAsset.CashInHand = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[9, 1].Value))));
                    ITR3.ScheduleAL.MovableAsset.JewelleryBullionEtc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[1, 1].Value))));
                    ITR3.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[2, 1].Value))));
                    ITR3.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAlMobable_Sheet1.Cells[3, 1].Value))));
                    // InterstAOPFlag is "Y" exactly when the AOP sheet has rows. The same count
                    // decides whether the InterestHeldInaAsset list is built below.
                    ITR3.ScheduleAL.InterstAOPFlag = sprAOPDetails_Sheet1.NonEmptyRowCount > 0 ? "Y" : "N";
                    if (sprAOPDetails_Sheet1.NonEmptyRowCount > 0)
                    {
                        // AOP rows: 0 firm name, 1 PanOfFirm, 2 to 6 the address parts, 7 state, 8
                        // country text, 9 pin or zip, and 10 the investment. ResidenceName and
                        // RoadOrStreet are assigned only when their cells have text.
                        ITR3.ScheduleAL.InterestHeldInaAsset = new List<ITRJSon.ScheduleALJson.InterestHeldInaAssetJson>();
                        lastRow = checked((short)(sprAOPDetails_Sheet1.NonEmptyRowCount - 1));
                        index = 0;
                        while (index <= lastRow)
                        {
                            var interestHeldInaAssetJson = new ITRJSon.ScheduleALJson.InterestHeldInaAssetJson();
                            interestHeldInaAssetJson.NameOfFirm = sprAOPDetails_Sheet1.Cells[(int)index, 0].Text.Trim();
                            interestHeldInaAssetJson.AddressAL = new ITRJSon.ScheduleALJson.AddressALJson();
                            interestHeldInaAssetJson.AddressAL.ResidenceNo = Strings.Trim(sprAOPDetails_Sheet1.Cells[(int)index, 2].Text);
                            if (Operators.CompareString(sprAOPDetails_Sheet1.Cells[(int)index, 3].Text, "", false) != 0)
                            {
                                interestHeldInaAssetJson.AddressAL.ResidenceName = Strings.Trim(sprAOPDetails_Sheet1.Cells[(int)index, 3].Text);
                            }

                            if (Operators.CompareString(sprAOPDetails_Sheet1.Cells[(int)index, 4].Text, "", false) != 0)
                            {
                                interestHeldInaAssetJson.AddressAL.RoadOrStreet = Strings.Trim(sprAOPDetails_Sheet1.Cells[(int)index, 4].Text);
                            }

                            interestHeldInaAssetJson.AddressAL.LocalityOrArea = Strings.Trim(sprAOPDetails_Sheet1.Cells[(int)index, 5].Text);
                            interestHeldInaAssetJson.AddressAL.CityOrTownOrDistrict = Strings.Trim(sprAOPDetails_Sheet1.Cells[(int)index, 6].Text);
                            interestHeldInaAssetJson.AddressAL.StateCode = TPITRMod1.EncodeState(sprAOPDetails_Sheet1.Cells[(int)index, 7].Text.Trim());
                            if (sprAOPDetails_Sheet1.Cells[(int)index, 8].Text.Contains("-"))
                            {
                                // The country text is split as for immovable assets: the piece
                                // after the first hyphen is the code, "91" selects a numeric
                                // PinCode, and any other code keeps the zip as text.
                                interestHeldInaAssetJson.AddressAL.CountryCode = Strings.Split(sprAOPDetails_Sheet1.Cells[(int)index, 8].Text, "-")[1];
                                if (Operators.CompareString(Strings.Split(sprAOPDetails_Sheet1.Cells[(int)index, 8].Text, "-")[1], "91", false) != 0)
                                {
                                    interestHeldInaAssetJson.AddressAL.ZipCode = sprAOPDetails_Sheet1.Cells[(int)index, 9].Text;
                                }
                                else
                                {
                                    interestHeldInaAssetJson.AddressAL.PinCode = checked((long)Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[(int)index, 9].Text)));
                                }
                            }
                            else
                            {
                                // Here a country cell without a hyphen defaults CountryCode to
                                // "91" with a numeric PinCode. For immovable rows, the same case
                                // leaves CountryCode empty.
                                interestHeldInaAssetJson.AddressAL.CountryCode = "91";
                                interestHeldInaAssetJson.AddressAL.PinCode = checked((long)Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[(int)index, 9].Text)));
                            }

                            interestHeldInaAssetJson.PanOfFirm = sprAOPDetails_Sheet1.Cells[(int)index, 1].Text;
                            interestHeldInaAssetJson.AssesseInvestment = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprAOPDetails_Sheet1.Cells[(int)index, 10].Value))));
                            ITR3.ScheduleAL.InterestHeldInaAsset.Add(interestHeldInaAssetJson);
                            index = checked((short)(index + 1));
                        }
                    }
                    // LiabilityInRelatAssets comes from the same text box that helps decide
                    // whether Schedule AL is written, and a blank box gives 0.
                    ITR3.ScheduleAL.LiabilityInRelatAssets = checked((long)Math.Round(Conversion.Val(txtScheduleAL.Text)));
                }
            }
        }
    }
}
