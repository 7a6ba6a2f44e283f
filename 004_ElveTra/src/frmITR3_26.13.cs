/*
 * Builds four parts of the ITR3 return object from the form's grids and text boxes: foreign-source
 * income per country, tax relief for tax paid abroad, foreign assets and income, and the
 * spouse-apportionment and asset-and-liability schedules. Each part is created only when its grid
 * has rows or its combo box or total says it applies; otherwise that property of the return object
 * is not assigned. Grid cells are read by fixed row and column positions. Numbers are parsed with
 * Conversion.Val and rounded to long. The foreign-source income grid's column 9 is a scratch
 * marker that is set during grouping and cleared before the tax-relief part starts.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills ScheduleFSI, ScheduleTR1, ScheduleFA, Schedule5A2014 and ScheduleAL on the passed
        /// return object, in that order. The foreign-source income grouping is the only step that
        /// writes back to a grid: it marks consumed rows in column 9 and then clears every marker.
        /// The other steps only read cells and text boxes. A grid that reports zero non-empty rows
        /// produces no list. A header condition that does not hold leaves the whole schedule
        /// unassigned.
        /// </summary>
        private void GenerateScheduleFSITRFA5A(ref ITR3JSon ITR3)
        {
            // Per-country accumulators, reset for each new country group. Each income-head total
            // takes at most one row's income, because each head scan stops at its first match. The
            // three tax totals add up to five head rows. All of them stay unrounded doubles until
            // the country total is written.
            double fsiTotalIncomefromSalary = 0d, fsiTotalIncomefromHP = 0d, fsiTotalIncomefromBusiness = 0d, fsiTotalIncomefromCapitalGain = 0d, fsiTotalIncomefromOtherSource = 0d;
            double fsiTotalTaxpaidOutsideIndia = 0d, fsiTotalTaxpayableinIndia = 0d, fsiTotalTaxReliefinIndia = 0d;
            // Sum of column 1 over every row of the movable-asset grid. It is used only to decide
            // whether Schedule AL is produced, not as an output value.
            double movableAssetTotal = 0d;
            // Holds the country name of the row that opens the current group. The grouping scans
            // compare each row's column 0 against it.
            string strListCombineriesCounty = null;
            string strListCombineriesCounty1 = null;
            // One short index is reused by every row loop in the method. Each loop resets it, so
            // no loop depends on the value a previous loop left behind.
            short i = 0;
            int z = 0, k = 0;

            // With no rows in the foreign-source income grid, ScheduleFSI is not assigned and the
            // grouping is skipped. The marker-clearing loop below still runs, but it runs zero
            // times.
            if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleFSI = new ScheduleFSIJson();
                ITR3.ScheduleFSI.ScheduleFSIDtls = new List<ScheduleFSIJson.ScheduleFSIDtlsJson>();
                // Row counts are cast to short, so the loop bounds run from 0 to NonEmptyRowCount
                // - 1. The same pattern appears in every grid loop in this method.
                var loopTo = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i++)
                {
                    // The accumulators are cleared at the top of every outer iteration. This
                    // includes rows that are then skipped, so totals never leak from one country
                    // group into the next.
                    fsiTotalIncomefromSalary = 0d;
                    fsiTotalIncomefromHP = 0d;
                    fsiTotalIncomefromBusiness = 0d;
                    fsiTotalIncomefromCapitalGain = 0d;
                    fsiTotalIncomefromOtherSource = 0d;
                    fsiTotalTaxpaidOutsideIndia = 0d;
                    fsiTotalTaxpayableinIndia = 0d;
                    fsiTotalTaxReliefinIndia = 0d;
                    // Column 9 is the grouping marker. An empty marker means the row has not yet
                    // been absorbed into a country entry by an earlier group.
                    strListCombineriesCounty = sprITR2SchdFSI_Sheet1.Cells[i, 9].Text;
                    // A row opens a new country entry only when column 0 has a country name and
                    // the row is not yet marked. CompareString with false is a binary,
                    // case-sensitive comparison, so an empty string is the only thing treated as
                    // blank; a cell holding spaces counts as filled.
                    if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text, "", false) != 0 & Operators.CompareString(strListCombineriesCounty, "", false) == 0)
                    {
                        var ScheduleFSIDtlsJson = new ScheduleFSIJson.ScheduleFSIDtlsJson();
                        ScheduleFSIDtlsJson.CountryName = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                        // The group key is replaced with the row's own country name. The head
                        // scans below then match rows of exactly this country text.
                        strListCombineriesCounty = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                        ScheduleFSIDtlsJson.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[i, 1].Text;
                        ScheduleFSIDtlsJson.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[i, 2].Text;
                        // The opening row is marked before the scans. This holds even if its
                        // column 3 matches none of the five head names. Without the mark, such a
                        // row would stay unmarked, but the outer loop has already passed it, so it
                        // would still not start a second entry.
                        sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                        // k records whether the scan for this head found a row. When it stays 0
                        // after the scan, a zero-filled head object is written instead, so each
                        // entry always carries all five heads.
                        k = 0;
                        var loopTo1 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        z = 0;
                        // The scan starts at the opening row, not at row 0. Rows of the same
                        // country above it were either consumed by an earlier group or started
                        // that group, so they are not revisited.
                        for (z = i; z <= loopTo1; z++)
                        {
                            strListCombineriesCounty1 = sprITR2SchdFSI_Sheet1.Cells[z, 0].Text;
                            // A row joins this head when its column 0 equals the group's country
                            // exactly and its column 3 is exactly "Salary". The income-head names
                            // are case-sensitive literals. Any other spelling in column 3 matches
                            // no head, and that row's amounts never reach the return object.
                            if (Operators.CompareString(strListCombineriesCounty, strListCombineriesCounty1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[z, 3].Text, "Salary", false) == 0)
                            {
                                k = 1;
                                // Only the matched row is marked. A second row with the same
                                // country and the same head is left unmarked. The outer loop later
                                // reaches it and opens a separate entry for the same country
                                // starting at that row.
                                sprITR2SchdFSI_Sheet1.Cells[z, 9].Text = "1";
                                ScheduleFSIDtlsJson.IncFromSal = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                // Columns 4 to 7 hold income, tax paid abroad, tax payable in
                                // India and tax relief. Column 8 holds the treaty-relief section
                                // text. Each amount is rounded with Math.Round's default to-even
                                // rule: 2.5 becomes 2 and 3.5 becomes 4. Val returns 0 for an
                                // empty cell.
                                ScheduleFSIDtlsJson.IncFromSal.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value));
                                // The running totals add the unrounded value. The country totals
                                // are rounded once from these sums, not summed from the rounded
                                // head fields.
                                fsiTotalIncomefromSalary = fsiTotalIncomefromSalary + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value);
                                ScheduleFSIDtlsJson.IncFromSal.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value));
                                fsiTotalTaxpaidOutsideIndia = fsiTotalTaxpaidOutsideIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value);
                                ScheduleFSIDtlsJson.IncFromSal.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value));
                                fsiTotalTaxpayableinIndia = fsiTotalTaxpayableinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value);
                                ScheduleFSIDtlsJson.IncFromSal.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value));
                                fsiTotalTaxReliefinIndia = fsiTotalTaxReliefinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value);
                                ScheduleFSIDtlsJson.IncFromSal.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[z, 8].Text;
                                // Only the first row of this country with this head is taken. The
                                // break ends the scan, so k is 1 and the zero-fill below is
                                // skipped.
                                break;
                            }
                        }

                        // Reached when no row from the opening row downward had this country and
                        // the "Salary" head. Writing zeros and an empty relief section keeps the
                        // IncFromSal object present instead of leaving it unassigned.
                        if (k == 0)
                        {
                            ScheduleFSIDtlsJson.IncFromSal = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            ScheduleFSIDtlsJson.IncFromSal.IncFrmOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncFromSal.TaxPaidOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncFromSal.TaxPayableinInd = 0L;
                            ScheduleFSIDtlsJson.IncFromSal.TaxReliefinInd = 0L;
                            ScheduleFSIDtlsJson.IncFromSal.DTAAReliefUs90or90A = "";
                        }

                        // The same scan, mark and zero-fill sequence repeats for "House Property".
                        // Each head scan restarts at the opening row, so the order of rows within
                        // a country does not matter.
                        k = 0;
                        var loopTo2 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        z = 0;
                        for (z = i; z <= loopTo2; z++)
                        {
                            strListCombineriesCounty1 = sprITR2SchdFSI_Sheet1.Cells[z, 0].Text;
                            // The head text must be exactly "House Property", with one space and
                            // this capitalisation, for the row to fill IncFromHP.
                            if (Operators.CompareString(strListCombineriesCounty, strListCombineriesCounty1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[z, 3].Text, "House Property", false) == 0)
                            {
                                k = 1;
                                sprITR2SchdFSI_Sheet1.Cells[z, 9].Text = "1";
                                ScheduleFSIDtlsJson.IncFromHP = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                ScheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value));
                                fsiTotalIncomefromHP = fsiTotalIncomefromHP + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value);
                                ScheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value));
                                fsiTotalTaxpaidOutsideIndia = fsiTotalTaxpaidOutsideIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value);
                                ScheduleFSIDtlsJson.IncFromHP.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value));
                                fsiTotalTaxpayableinIndia = fsiTotalTaxpayableinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value);
                                ScheduleFSIDtlsJson.IncFromHP.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value));
                                fsiTotalTaxReliefinIndia = fsiTotalTaxReliefinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value);
                                ScheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[z, 8].Text;
                                break;
                            }
                        }

                        // No row for this country was labelled "House Property", so IncFromHP is
                        // written as all zeros with an empty DTAA section.
                        if (k == 0)
                        {
                            ScheduleFSIDtlsJson.IncFromHP = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            ScheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncFromHP.TaxPayableinInd = 0L;
                            ScheduleFSIDtlsJson.IncFromHP.TaxReliefinInd = 0L;
                            ScheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A = "";
                        }

                        k = 0;
                        var loopTo3 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        z = 0;
                        for (z = i; z <= loopTo3; z++)
                        {
                            strListCombineriesCounty1 = sprITR2SchdFSI_Sheet1.Cells[z, 0].Text;
                            // Rows labelled exactly "Business or Profession" fill IncFromBusiness,
                            // and their amounts are added into the business income and the shared
                            // tax totals.
                            if (Operators.CompareString(strListCombineriesCounty, strListCombineriesCounty1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[z, 3].Text, "Business or Profession", false) == 0)
                            {
                                k = 1;
                                sprITR2SchdFSI_Sheet1.Cells[z, 9].Text = "1";
                                ScheduleFSIDtlsJson.IncFromBusiness = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                ScheduleFSIDtlsJson.IncFromBusiness.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value));
                                fsiTotalIncomefromBusiness = fsiTotalIncomefromBusiness + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value);
                                ScheduleFSIDtlsJson.IncFromBusiness.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value));
                                fsiTotalTaxpaidOutsideIndia = fsiTotalTaxpaidOutsideIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value);
                                ScheduleFSIDtlsJson.IncFromBusiness.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value));
                                fsiTotalTaxpayableinIndia = fsiTotalTaxpayableinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value);
                                ScheduleFSIDtlsJson.IncFromBusiness.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value));
                                fsiTotalTaxReliefinIndia = fsiTotalTaxReliefinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value);
                                ScheduleFSIDtlsJson.IncFromBusiness.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[z, 8].Text;
                                break;
                            }
                        }

                        if (k == 0)
                        {
                            ScheduleFSIDtlsJson.IncFromBusiness = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            ScheduleFSIDtlsJson.IncFromBusiness.IncFrmOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncFromBusiness.TaxPaidOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncFromBusiness.TaxPayableinInd = 0L;
                            ScheduleFSIDtlsJson.IncFromBusiness.TaxReliefinInd = 0L;
                            ScheduleFSIDtlsJson.IncFromBusiness.DTAAReliefUs90or90A = "";
                        }

                        k = 0;
                        var loopTo4 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        z = 0;
                        for (z = i; z <= loopTo4; z++)
                        {
                            strListCombineriesCounty1 = sprITR2SchdFSI_Sheet1.Cells[z, 0].Text;
                            // Rows labelled exactly "Capital Gain" fill IncCapGain. The label is
                            // singular; any other form matches no head.
                            if (Operators.CompareString(strListCombineriesCounty, strListCombineriesCounty1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[z, 3].Text, "Capital Gain", false) == 0)
                            {
                                k = 1;
                                sprITR2SchdFSI_Sheet1.Cells[z, 9].Text = "1";
                                ScheduleFSIDtlsJson.IncCapGain = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                ScheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value));
                                fsiTotalIncomefromCapitalGain = fsiTotalIncomefromCapitalGain + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value);
                                ScheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value));
                                fsiTotalTaxpaidOutsideIndia = fsiTotalTaxpaidOutsideIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value);
                                ScheduleFSIDtlsJson.IncCapGain.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value));
                                fsiTotalTaxpayableinIndia = fsiTotalTaxpayableinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value);
                                ScheduleFSIDtlsJson.IncCapGain.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value));
                                fsiTotalTaxReliefinIndia = fsiTotalTaxReliefinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value);
                                ScheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[z, 8].Text;
                                break;
                            }
                        }

                        if (k == 0)
                        {
                            ScheduleFSIDtlsJson.IncCapGain = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            ScheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncCapGain.TaxPayableinInd = 0L;
                            ScheduleFSIDtlsJson.IncCapGain.TaxReliefinInd = 0L;
                            ScheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A = "";
                        }

                        k = 0;
                        var loopTo5 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                        z = 0;
                        for (z = i; z <= loopTo5; z++)
                        {
                            strListCombineriesCounty1 = sprITR2SchdFSI_Sheet1.Cells[z, 0].Text;
                            // Rows labelled exactly "Other Sources" fill IncOthSrc. This is the
                            // last of the five heads scanned for the group.
                            if (Operators.CompareString(strListCombineriesCounty, strListCombineriesCounty1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[z, 3].Text, "Other Sources", false) == 0)
                            {
                                k = 1;
                                sprITR2SchdFSI_Sheet1.Cells[z, 9].Text = "1";
                                ScheduleFSIDtlsJson.IncOthSrc = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                                ScheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value));
                                fsiTotalIncomefromOtherSource = fsiTotalIncomefromOtherSource + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 4].Value);
                                ScheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value));
                                fsiTotalTaxpaidOutsideIndia = fsiTotalTaxpaidOutsideIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 5].Value);
                                ScheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value));
                                fsiTotalTaxpayableinIndia = fsiTotalTaxpayableinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 6].Value);
                                ScheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value));
                                fsiTotalTaxReliefinIndia = fsiTotalTaxReliefinIndia + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[z, 7].Value);
                                ScheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[z, 8].Text;
                                break;
                            }
                        }

                        // No row for this country was labelled "Other Sources", so IncOthSrc is
                        // written as all zeros with an empty DTAA section.
                        if (k == 0)
                        {
                            ScheduleFSIDtlsJson.IncOthSrc = new ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            ScheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd = 0L;
                            ScheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd = 0L;
                            ScheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd = 0L;
                            ScheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A = "";
                        }

                        // The country total is built from the accumulators, after all five scans
                        // have finished for this group.
                        ScheduleFSIDtlsJson.TotalCountryWise = new ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJSon();
                        // The total income is rounded once from the unrounded sum, so it can
                        // differ from the sum of the rounded head fields. For example, salary
                        // 100.4 and house property 200.4 give head fields of 100 and 200 but a
                        // total of round(300.8) = 301.
                        ScheduleFSIDtlsJson.TotalCountryWise.IncFrmOutsideInd = (long)Math.Round(fsiTotalIncomefromSalary + fsiTotalIncomefromHP + fsiTotalIncomefromBusiness + fsiTotalIncomefromCapitalGain + fsiTotalIncomefromOtherSource);
                        // Tax paid, payable and relief totals are the rounded sums of the
                        // unrounded tax columns across every head matched in this group.
                        ScheduleFSIDtlsJson.TotalCountryWise.TaxPaidOutsideInd = (long)Math.Round(fsiTotalTaxpaidOutsideIndia);
                        ScheduleFSIDtlsJson.TotalCountryWise.TaxPayableinInd = (long)Math.Round(fsiTotalTaxpayableinIndia);
                        ScheduleFSIDtlsJson.TotalCountryWise.TaxReliefinInd = (long)Math.Round(fsiTotalTaxReliefinIndia);
                        // The entry is added only after every head and the total are filled.
                        // Entries appear in the order their opening rows occur in the grid.
                        ITR3.ScheduleFSI.ScheduleFSIDtls.Add(ScheduleFSIDtlsJson);
                    }
                }
            }

            // Every marker in column 9 is cleared after grouping. Otherwise a later call would
            // find every row already marked, skip them all at the check above, and produce an
            // empty ScheduleFSI list.
            var loopTo6 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            for (i = 0; i <= loopTo6; i++)
                sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "";
            // *****************END***********TAX RELIEF FOR FSI******************************'
            if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
            {
                // ScheduleTR1 is built only when the tax-relief grid has rows. Its four totals
                // come from text boxes, not from summing the grid.
                ITR3.ScheduleTR1 = new ScheduleTR1Json();
                ITR3.ScheduleTR1.ScheduleTR = new List<ScheduleTR1Json.ScheduleTRJson>();
                var loopTo7 = (short)(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo7; i++)
                {
                    var ScheduleTRJson = new ScheduleTR1Json.ScheduleTRJson();
                    ScheduleTRJson.CountryName = sprITR2SchdTR_Sheet1.Cells[i, 0].Text;
                    ScheduleTRJson.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[i, 1].Text;
                    ScheduleTRJson.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[i, 2].Text;
                    // Tax paid and tax relief per row are parsed with Val and rounded to even. A
                    // blank cell gives 0.
                    ScheduleTRJson.TaxPaidOutsideIndia = (long)Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
                    ScheduleTRJson.TaxReliefOutsideIndia = (long)Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                    // The relief section is assigned only when column 5 has text; a blank cell
                    // leaves ReliefClaimedUsSection unassigned on the row object.
                    if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "", false) != 0)
                        ScheduleTRJson.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i, 5].Text;
                    ITR3.ScheduleTR1.ScheduleTR.Add(ScheduleTRJson);
                }

                // These four totals are copied from text boxes as shown on the form. Nothing here
                // checks them against the row amounts above.
                ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia = (long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text));
                ITR3.ScheduleTR1.TotalTaxReliefOutsideIndia = (long)Math.Round(Conversion.Val(txtTxReliefUS90A.Text));
                ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text));
                ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text));
                // The flag is "YES" with refund details when the combo box reads exactly "Yes".
                // Otherwise it is "YES" without refund details when the refund box parses to a
                // non-zero value, and "NO" in every other case. For example, a combo of "No" with
                // a refund of 500 gives "YES", but AmtTaxRefunded and AssmtYrTaxRelief stay
                // unassigned.
                if (Operators.CompareString(cboTR.Text, "Yes", false) == 0)
                {
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                    ITR3.ScheduleTR1.AmtTaxRefunded = (long)Math.Round(Conversion.Val(txtTotalTaxRefund.Text));
                    ITR3.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
                }
                else if (Conversion.Val(txtTotalTaxRefund.Text) != 0d)
                {
                    // Only the flag is set here. The refund amount and assessment year are written
                    // only on the "Yes" branch above.
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                }
                else
                {
                    // Reached when the combo box is not "Yes" and the refund box parses to zero;
                    // an empty refund box also parses to zero.
                    ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
                }
            }

            // ScheduleFA is created when any one of the ten foreign-asset grids has rows. The
            // single pipe evaluates all ten counts, which only read properties and have no side
            // effects here.
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleFA = new ScheduleFAJson();
                // The bank-account list is created only when its own grid has rows. Otherwise
                // DetailsForiegnBank stays unassigned even though ScheduleFA exists.
                if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.ScheduleFA.DetailsForiegnBank = new List<ScheduleFAJson.DetailsForiegnBankJson>();
                    var loopTo8 = (short)(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo8; i++)
                    {
                        var DetailsForiegnBankJson = new ScheduleFAJson.DetailsForiegnBankJson();
                        DetailsForiegnBankJson.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text;
                        DetailsForiegnBankJson.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[i, 1].Text;
                        DetailsForiegnBankJson.Bankname = sprSchITR2FAA_Sheet1.Cells[i, 2].Text.Trim();
                        DetailsForiegnBankJson.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[i, 3].Text.Trim();
                        DetailsForiegnBankJson.ZipCode = sprSchITR2FAA_Sheet1.Cells[i, 4].Text;
                        DetailsForiegnBankJson.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i, 5].Text;
                        DetailsForiegnBankJson.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i, 6].Value);
                        // A date cell is written only when IsDate accepts its text. It is then
                        // reformatted as four-digit year, two-digit month and two-digit day joined
                        // by hyphens. Any other text, including an empty cell, becomes an empty
                        // string.
                        if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text))
                        {
                            // IsDate and ToDate read the text under the same rules, so a value
                            // that passes the check converts without throwing.
                            DetailsForiegnBankJson.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsForiegnBankJson.AccOpenDate = "";
                        }

                        // Peak balance, closing balance and interest come from columns 8 to 10 and
                        // are rounded to even. A non-numeric cell contributes 0.
                        DetailsForiegnBankJson.PeakBalanceDuringYear = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 8].Value));
                        DetailsForiegnBankJson.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 9].Value));
                        DetailsForiegnBankJson.IntrstAccured = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 10].Value));
                        ITR3.ScheduleFA.DetailsForiegnBank.Add(DetailsForiegnBankJson);
                    }
                }

                // Unlike the other lists, the custodial-account list is created whenever
                // ScheduleFA is, with no row-count check. When its grid is empty the loop runs
                // zero times and an empty list is kept.
                ITR3.ScheduleFA.DtlsForeignCustodialAcc = new List<ScheduleFAJson.DtlsForeignCustodialAccJson>();
                {
                    // The surrounding braces only limit scope. Every list after this one still
                    // sits inside the ScheduleFA branch.
                    var loopTo9 = (short)(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo9; i++)
                    {
                        var DtlsForeignCustodialAccJson = new ScheduleFAJson.DtlsForeignCustodialAccJson();
                        DtlsForeignCustodialAccJson.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text;
                        DtlsForeignCustodialAccJson.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[i, 1].Text;
                        DtlsForeignCustodialAccJson.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[i, 2].Text.Trim();
                        DtlsForeignCustodialAccJson.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[i, 3].Text.Trim();
                        DtlsForeignCustodialAccJson.ZipCode = sprSchITR2FA2_Sheet1.Cells[i, 4].Text;
                        DtlsForeignCustodialAccJson.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i, 5].Text;
                        DtlsForeignCustodialAccJson.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 6].Value);
                        if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text))
                        {
                            DtlsForeignCustodialAccJson.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DtlsForeignCustodialAccJson.AccOpenDate = "";
                        }

                        DtlsForeignCustodialAccJson.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 8].Value));
                        DtlsForeignCustodialAccJson.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 9].Value));
                        DtlsForeignCustodialAccJson.GrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 10].Value));
                        DtlsForeignCustodialAccJson.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 11].Value);
                        ITR3.ScheduleFA.DtlsForeignCustodialAcc.Add(DtlsForeignCustodialAccJson);
                    }

                    // Equity and debt interests are listed only when their grid has rows. Column 5
                    // is the nature of the entity and column 6 the acquisition date.
                    if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DtlsForeignEquityDebtInterest = new List<ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
                        var loopTo10 = (short)(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo10; i++)
                        {
                            var DtlsForeignEquityDebtInterestJson = new ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
                            DtlsForeignEquityDebtInterestJson.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text;
                            DtlsForeignEquityDebtInterestJson.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[i, 1].Text;
                            DtlsForeignEquityDebtInterestJson.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 2].Text.Trim();
                            DtlsForeignEquityDebtInterestJson.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 3].Text.Trim();
                            DtlsForeignEquityDebtInterestJson.ZipCode = sprSchITR2FA3_Sheet1.Cells[i, 4].Text;

                            // Nature of entity is copied untrimmed, while the entity name and
                            // address in columns 2 and 3 are trimmed.
                            DtlsForeignEquityDebtInterestJson.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 5].Text;
                            if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text))
                            {
                                DtlsForeignEquityDebtInterestJson.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DtlsForeignEquityDebtInterestJson.InterestAcquiringDate = "";
                            }

                            DtlsForeignEquityDebtInterestJson.InitialValOfInvstmnt = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 7].Value));
                            DtlsForeignEquityDebtInterestJson.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 8].Value));
                            DtlsForeignEquityDebtInterestJson.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 9].Value));
                            DtlsForeignEquityDebtInterestJson.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 10].Value));
                            DtlsForeignEquityDebtInterestJson.TotGrossProceeds = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 11].Value));
                            ITR3.ScheduleFA.DtlsForeignEquityDebtInterest.Add(DtlsForeignEquityDebtInterestJson);
                        }
                    }

                    // The cash-value insurance list reads only eight columns: country, code,
                    // institution, address, zip, contract date, cash or surrender value, and gross
                    // amount.
                    if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR3.ScheduleFA.DtlsForeignCashValueInsurance = new List<ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
                        var loopTo11 = (short)(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo11; i++)
                        {
                            var DtlsForeignCashValueInsuranceJson = new ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
                            DtlsForeignCashValueInsuranceJson.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text;
                            DtlsForeignCashValueInsuranceJson.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[i, 1].Text;
                            DtlsForeignCashValueInsuranceJson.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[i, 2].Text.Trim();
                            DtlsForeignCashValueInsuranceJson.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[i, 3].Text.Trim();
                            DtlsForeignCashValueInsuranceJson.ZipCode = sprSchITR2FA4_Sheet1.Cells[i, 4].Text;

                            if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text))
                            {
                                DtlsForeignCashValueInsuranceJson.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DtlsForeignCashValueInsuranceJson.ContractDate = "";
                            }

                            DtlsForeignCashValueInsuranceJson.CashValOrSurrenderVal = (long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i, 6].Value));
                            DtlsForeignCashValueInsuranceJson.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i, 7].Value));
                            ITR3.ScheduleFA.DtlsForeignCashValueInsurance.Add(DtlsForeignCashValueInsuranceJson);
                        }
                    }

                    // In the financial-interest grid, column 13 is the zip code, unlike the other
                    // grids where zip follows the address.
                    if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsFinancialInterest = new List<ScheduleFAJson.DetailsFinancialInterestJson>();
                        var loopTo12 = (short)(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo12; i++)
                        {
                            var DetailsFinancialInterestJson = new ScheduleFAJson.DetailsFinancialInterestJson();
                            DetailsFinancialInterestJson.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text;
                            DetailsFinancialInterestJson.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[i, 1].Text;
                            DetailsFinancialInterestJson.ZipCode = sprITR2SchFAB_Sheet1.Cells[i, 13].Text;
                            // NatureOfEntity is assigned only for a non-empty cell. A blank cell
                            // leaves it unassigned, whereas NatureOfInt and IncTaxSch below fall
                            // back to an empty string.
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i, 2].Text, "", false) != 0)
                            {
                                DetailsFinancialInterestJson.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 2].Text.Trim();
                            }

                            DetailsFinancialInterestJson.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 3].Text;
                            DetailsFinancialInterestJson.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 4].Text;
                            // The cell's Value is converted to a string only after its Text is
                            // found non-empty. When the Text is empty, an empty string is written
                            // instead.
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i, 5].Text, "", false) != 0)
                            {
                                DetailsFinancialInterestJson.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 5].Value);
                            }
                            else
                            {
                                DetailsFinancialInterestJson.NatureOfInt = "";
                            }

                            if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text))
                            {
                                DetailsFinancialInterestJson.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsFinancialInterestJson.DateHeld = "";
                            }

                            // Amounts here go through Val, then to text, then to long through
                            // Conversions. An empty cell gives Val of 0, which becomes "0" and
                            // then 0.
                            DetailsFinancialInterestJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 7].Value)));
                            DetailsFinancialInterestJson.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 8].Value)));
                            DetailsFinancialInterestJson.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 9].Text);
                            DetailsFinancialInterestJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 10].Value)));
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i, 11].Text, "", false) != 0)
                            {
                                DetailsFinancialInterestJson.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 11].Value);
                            }
                            else
                            {
                                DetailsFinancialInterestJson.IncTaxSch = "";
                            }

                            DetailsFinancialInterestJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 12].Text.Trim());
                            ITR3.ScheduleFA.DetailsFinancialInterest.Add(DetailsFinancialInterestJson);
                        }
                    }

                    // Immovable foreign property takes its zip code from column 11. The address in
                    // column 2 is assigned only when the cell is non-empty.
                    if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsImmovableProperty = new List<ScheduleFAJson.DetailsImmovablePropertyJson>();
                        var loopTo13 = (short)(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo13; i++)
                        {
                            var DetailsImmovablePropertyJson = new ScheduleFAJson.DetailsImmovablePropertyJson();
                            DetailsImmovablePropertyJson.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text;
                            DetailsImmovablePropertyJson.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[i, 1].Text;
                            // Zip is read from column 11 even though columns 2 to 10 carry the
                            // property details, so the zip column sits after the schedule number
                            // in this grid.
                            DetailsImmovablePropertyJson.ZipCode = sprITR2SchFAC_Sheet1.Cells[i, 11].Text;
                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i, 2].Text, "", false) != 0)
                            {
                                DetailsImmovablePropertyJson.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i, 2].Text;
                            }

                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i, 3].Text, "", false) != 0)
                            {
                                DetailsImmovablePropertyJson.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 3].Value);
                            }
                            else
                            {
                                DetailsImmovablePropertyJson.Ownership = "";
                            }

                            if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text))
                            {
                                DetailsImmovablePropertyJson.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsImmovablePropertyJson.DateOfAcq = "";
                            }

                            // Investment, income derived and taxable amount come from columns 5, 6
                            // and 8. Column 7 is the trimmed nature-of-income text.
                            DetailsImmovablePropertyJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 5].Value)));
                            DetailsImmovablePropertyJson.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 6].Value)));
                            DetailsImmovablePropertyJson.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 7].Text);
                            DetailsImmovablePropertyJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 8].Value)));
                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i, 9].Text, "", false) != 0)
                            {
                                DetailsImmovablePropertyJson.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 9].Value);
                            }
                            else
                            {
                                DetailsImmovablePropertyJson.IncTaxSch = "";
                            }

                            DetailsImmovablePropertyJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 10].Text);
                            ITR3.ScheduleFA.DetailsImmovableProperty.Add(DetailsImmovablePropertyJson);
                        }
                    }

                    // Other foreign assets follow the immovable-property layout, except that
                    // column 2 is the nature of the asset rather than an address.
                    if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsOthAssets = new List<ScheduleFAJson.DetailsOthAssetsJson>();
                        var loopTo14 = (short)(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo14; i++)
                        {
                            var DetailsOthAssetsJson = new ScheduleFAJson.DetailsOthAssetsJson();
                            DetailsOthAssetsJson.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text;
                            // The country code is trimmed here, while the country name in column 0
                            // is copied as is.
                            DetailsOthAssetsJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 1].Text);
                            DetailsOthAssetsJson.ZipCode = sprITR2SchFAD_Sheet1.Cells[i, 11].Text;
                            DetailsOthAssetsJson.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i, 2].Text;

                            if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[i, 3].Text, "", false) != 0)
                            {
                                DetailsOthAssetsJson.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 3].Value);
                            }
                            else
                            {
                                DetailsOthAssetsJson.Ownership = "";
                            }

                            if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text))
                            {
                                DetailsOthAssetsJson.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsOthAssetsJson.DateOfAcq = "";
                            }

                            DetailsOthAssetsJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 5].Value)));
                            DetailsOthAssetsJson.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 6].Value)));
                            DetailsOthAssetsJson.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 7].Text);
                            DetailsOthAssetsJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 8].Value)));
                            if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[i, 9].Text, "", false) != 0)
                            {
                                DetailsOthAssetsJson.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 9].Value);
                            }
                            else
                            {
                                DetailsOthAssetsJson.IncTaxSch = "";
                            }

                            DetailsOthAssetsJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 10].Text);
                            ITR3.ScheduleFA.DetailsOthAssets.Add(DetailsOthAssetsJson);
                        }
                    }

                    // In the signing-authority grid, country, country code and zip sit at the end,
                    // in columns 10 to 12. The institution details come first.
                    if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
                        var loopTo15 = (short)(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo15; i++)
                        {
                            var DetailsOfAccntsHvngSigningAuthJson = new ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
                            DetailsOfAccntsHvngSigningAuthJson.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 0].Text);
                            DetailsOfAccntsHvngSigningAuthJson.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 1].Text);
                            DetailsOfAccntsHvngSigningAuthJson.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 10].Text);
                            DetailsOfAccntsHvngSigningAuthJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 11].Text);
                            DetailsOfAccntsHvngSigningAuthJson.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 12].Text);
                            DetailsOfAccntsHvngSigningAuthJson.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 2].Text);
                            DetailsOfAccntsHvngSigningAuthJson.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 3].Text);
                            DetailsOfAccntsHvngSigningAuthJson.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 4].Value)));
                            // A blank taxable-income flag is written as "N" rather than left
                            // empty. The trust and other-source flags below follow the same rule.
                            if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i, 5].Text, "", false) != 0)
                            {
                                DetailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 5].Value);
                            }
                            else
                            {
                                DetailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag = "N";
                            }

                            DetailsOfAccntsHvngSigningAuthJson.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 6].Value)));
                            DetailsOfAccntsHvngSigningAuthJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 7].Value)));
                            if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i, 8].Text, "", false) != 0)
                            {
                                DetailsOfAccntsHvngSigningAuthJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 8].Value);
                            }
                            else
                            {
                                DetailsOfAccntsHvngSigningAuthJson.IncOfferedSch = "";
                            }

                            DetailsOfAccntsHvngSigningAuthJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 9].Text);
                            ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(DetailsOfAccntsHvngSigningAuthJson);
                        }
                    }

                    // Trust details place the zip code last, in column 16. Columns 2 to 9 hold
                    // name and address pairs for the trust, the other trustees, the settlor and
                    // the beneficiaries.
                    if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
                        var loopTo16 = (short)(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo16; i++)
                        {
                            var DetailsOfTrustOutIndiaTrusteeJson = new ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
                            DetailsOfTrustOutIndiaTrusteeJson.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 0].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 1].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 16].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 2].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 3].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 4].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 5].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 6].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 7].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 8].Text);
                            DetailsOfTrustOutIndiaTrusteeJson.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 9].Text);
                            if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text))
                            {
                                DetailsOfTrustOutIndiaTrusteeJson.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsOfTrustOutIndiaTrusteeJson.DateHeld = "";
                            }

                            // A blank flag cell becomes "N". A filled cell passes its Value
                            // through as a string, with no check on its content.
                            if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[i, 11].Text, "", false) != 0)
                            {
                                DetailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 11].Value);
                            }
                            else
                            {
                                DetailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag = "N";
                            }

                            DetailsOfTrustOutIndiaTrusteeJson.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 12].Value)));
                            DetailsOfTrustOutIndiaTrusteeJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 13].Value)));
                            if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[i, 14].Text, "", false) != 0)
                            {
                                DetailsOfTrustOutIndiaTrusteeJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 14].Value);
                            }
                            else
                            {
                                DetailsOfTrustOutIndiaTrusteeJson.IncOfferedSch = "";
                            }

                            DetailsOfTrustOutIndiaTrusteeJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 15].Text);
                            ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(DetailsOfTrustOutIndiaTrusteeJson);
                        }
                    }

                    // The other-source income list is the last ScheduleFA part. Its zip code is in
                    // column 10.
                    if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
                        var loopTo17 = (short)(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo17; i++)
                        {
                            var DetailsOfOthSourcesIncOutsideIndiaJson = new ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
                            DetailsOfOthSourcesIncOutsideIndiaJson.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 0].Text);
                            DetailsOfOthSourcesIncOutsideIndiaJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 1].Text);
                            DetailsOfOthSourcesIncOutsideIndiaJson.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 10].Text);
                            DetailsOfOthSourcesIncOutsideIndiaJson.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 2].Text);
                            DetailsOfOthSourcesIncOutsideIndiaJson.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 3].Text);
                            DetailsOfOthSourcesIncOutsideIndiaJson.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i, 4].Value)));
                            DetailsOfOthSourcesIncOutsideIndiaJson.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 5].Text);
                            if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[i, 6].Text, "", false) != 0)
                            {
                                DetailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 6].Value);
                            }
                            else
                            {
                                DetailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag = "N";
                            }

                            // The offered amount is rounded with Math.Round rather than going
                            // through the text-to-long path used by IncDerived two lines above.
                            DetailsOfOthSourcesIncOutsideIndiaJson.IncOfferedAmt = (long)Math.Round(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i, 7].Value));
                            if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[i, 8].Text, "", false) != 0)
                            {
                                DetailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 8].Value);
                            }
                            else
                            {
                                DetailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch = "";
                            }

                            DetailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 9].Text);
                            ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(DetailsOfOthSourcesIncOutsideIndiaJson);
                        }
                    }
                }
            }
            // - Schedule FA TRF 5 & 5A
            // - Sch 5A 
            if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0)
            {
                // Schedule5A2014 is produced only when the combo box reads exactly "Yes". The grid
                // is read at fixed cells, not by looping over rows.
                ITR3.Schedule5A2014 = new Schedule5A2014Json();
                // Row 0, column 2 holds the spouse's name. Row 1 holds the PAN in column 2 and the
                // Aadhaar number in column 4.
                ITR3.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
                ITR3.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
                ITR3.Schedule5A2014.AadhaarOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 4].Text;
                ITR3.Schedule5A2014.HPHeadIncome = new Schedule5A2014Json.Sch5AIncType();
                // Rows 3 to 6 are house property, business, capital gains and other sources.
                // Columns 2 to 5 are income received, amount apportioned to the spouse, TDS
                // deducted and TDS apportioned. Each value is parsed with Val and rounded to even.
                ITR3.Schedule5A2014.HPHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 2].Value));
                ITR3.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 3].Value));
                ITR3.Schedule5A2014.HPHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 4].Value));
                ITR3.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 5].Value));
                ITR3.Schedule5A2014.BusHeadIncome = new Schedule5A2014Json.Sch5AIncType();
                ITR3.Schedule5A2014.BusHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 2].Value));
                ITR3.Schedule5A2014.BusHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 3].Value));
                ITR3.Schedule5A2014.BusHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 4].Value));
                ITR3.Schedule5A2014.BusHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 5].Value));
                ITR3.Schedule5A2014.CapGainHeadIncome = new Schedule5A2014Json.Sch5AIncType();
                ITR3.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 2].Value));
                ITR3.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 3].Value));
                ITR3.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 4].Value));
                ITR3.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 5].Value));
                ITR3.Schedule5A2014.OtherSourcesHeadIncome = new Schedule5A2014Json.Sch5AIncType();
                ITR3.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 2].Value));
                ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 3].Value));
                ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 4].Value));
                ITR3.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 5].Value));
                ITR3.Schedule5A2014.TotalHeadIncome = new Schedule5A2014Json.Sch5AIncType();
                // The totals are read from grid row 7 as entered. They are not recomputed from
                // rows 3 to 6.
                ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[7, 2].Value));
                ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[7, 3].Value));
                ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[7, 4].Value));
                ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[7, 5].Value));
            }
            // - Schedule 5A
            // -Schedule Al
            {
                // The movable-asset column is summed over every row before the Schedule AL
                // decision. A single non-zero cell is enough to trigger the schedule.
                var loopTo18 = (short)(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo18; i++)
                    movableAssetTotal = movableAssetTotal + Conversion.Val(sprSchAlMobable_Sheet1.Cells[i, 1].Value);
                // Schedule AL is produced when any one of these holds: the balance total income
                // exceeds 5000000, the liability box is non-zero, the movable sum is non-zero, or
                // the immovable grid has rows. For example, income of 4000000 with one non-zero
                // movable cell still produces it.
                if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000d | Conversion.Val(txtScheduleAL.Text) != 0d | movableAssetTotal != 0d | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
                {
                    // Once Schedule AL is created, the movable-asset block, the firm-interest flag
                    // and the liability are always written. Only the immovable list depends on its
                    // grid.
                    ITR3.ScheduleAL = new ScheduleALJson();
                    // The immovable list is created only when its grid has rows. Otherwise
                    // ImmovableDetails stays unassigned.
                    if (sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR3.ScheduleAL.ImmovableDetails = new List<ScheduleALJson.ImmovableDetailsJson>();
                        var loopTo19 = (short)(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo19; i++)
                        {
                            var ImmovableDetailsJson = new ScheduleALJson.ImmovableDetailsJson();
                            ImmovableDetailsJson.Description = sprImmovableAsset_Sheet1.Cells[i, 0].Text.Trim();
                            ImmovableDetailsJson.AddressAL = new ScheduleALJson.AddressALJson();
                            ImmovableDetailsJson.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[i, 1].Text;
                            if (Operators.CompareString(sprImmovableAsset_Sheet1.Cells[i, 2].Text, "", false) != 0)
                            {
                                ImmovableDetailsJson.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[i, 2].Text;
                            }

                            ImmovableDetailsJson.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[i, 3].Text;
                            ImmovableDetailsJson.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[i, 4].Text;
                            ImmovableDetailsJson.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[i, 5].Text;
                            // The state text goes through TPITRMod1.EncodeState before it is
                            // stored.
                            ImmovableDetailsJson.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[i, 6].Text);
                            // Column 7 is expected to hold text with a hyphen. Element [1] after
                            // splitting on "-" becomes the country code. For "Name-12" that is
                            // "12". With two hyphens, only the part between them is kept.
                            if (sprImmovableAsset_Sheet1.Cells[i, 7].Text.Contains("-"))
                            {
                                ImmovableDetailsJson.AddressAL.CountryCode = Strings.Split(sprImmovableAsset_Sheet1.Cells[i, 7].Text, "-")[1];
                                // A country code of exactly "91" sends column 8 to the numeric
                                // PinCode via Val. Any other code keeps column 8 as text in
                                // ZipCode.
                                if (Operators.CompareString(Strings.Split(sprImmovableAsset_Sheet1.Cells[i, 7].Text, "-")[1], "91", false) != 0)
                                {
                                    ImmovableDetailsJson.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[i, 8].Text;
                                }
                                else
                                {
                                    ImmovableDetailsJson.AddressAL.PinCode = (long)Math.Round(Conversion.Val(sprImmovableAsset_Sheet1.Cells[i, 8].Text));
                                }
                            }
                            else
                            {
                                // Without a hyphen, the country code is written empty and column 8
                                // is still parsed as a numeric PinCode.
                                ImmovableDetailsJson.AddressAL.CountryCode = "";
                                ImmovableDetailsJson.AddressAL.PinCode = (long)Math.Round(Conversion.Val(sprImmovableAsset_Sheet1.Cells[i, 8].Text));
                            }

                            // The amount uses Conversions.ToLong on the raw text rather than Val.
                            // Empty or non-numeric text therefore raises a conversion exception
                            // here instead of becoming 0.
                            ImmovableDetailsJson.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[i, 9].Text);
                            ITR3.ScheduleAL.ImmovableDetails.Add(ImmovableDetailsJson);
                        }
                    }

                    // Movable assets are read from fixed rows of column 1. Rows 5 to 9 are
                    // deposits, shares, insurance, loans and cash. Rows 1 to 3 are jewellery, art
                    // and vehicles.
                    ITR3.ScheduleAL.MovableAsset = new ScheduleALJson.MovableAssetJson();
                    ITR3.ScheduleAL.MovableAsset.DepositsInBank = (long)Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[5, 1].Value));
                    ITR3.ScheduleAL.MovableAsset.SharesAndSecurities = (long)Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[6, 1].Value));
                    ITR3.ScheduleAL.MovableAsset.InsurancePolicies = (long)Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[7, 1].Value));
                    ITR3.ScheduleAL.MovableAsset.LoansAndAdvancesGiven = (long)Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[8, 1].Value));
                    ITR3.ScheduleAL.MovableAsset.CashInHand = (long)Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[9, 1].Value));
                    ITR3.ScheduleAL.MovableAsset.JewelleryBullionEtc = (long)Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[1, 1].Value));
                    ITR3.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt = (long)Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[2, 1].Value));
                    ITR3.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts = (long)Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[3, 1].Value));
                    // The flag is "Y" exactly when the firm-interest grid has rows, and the list
                    // below is built under the same condition, so the flag and the list always
                    // agree.
                    ITR3.ScheduleAL.InterstAOPFlag = sprAOPDetails_Sheet1.NonEmptyRowCount > 0 ? "Y" : "N";
                    if (sprAOPDetails_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR3.ScheduleAL.InterestHeldInaAsset = new List<ScheduleALJson.InterestHeldInaAssetJson>();
                        var loopTo20 = (short)(sprAOPDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo20; i++)
                        {
                            var InterestHeldInaAssetJson = new ScheduleALJson.InterestHeldInaAssetJson();
                            InterestHeldInaAssetJson.NameOfFirm = sprAOPDetails_Sheet1.Cells[i, 0].Text.Trim();
                            InterestHeldInaAssetJson.AddressAL = new ScheduleALJson.AddressALJson();
                            // Column 1 of this grid holds the firm's PAN, so the address starts at
                            // column 2. Residence name and road are assigned only when non-empty.
                            InterestHeldInaAssetJson.AddressAL.ResidenceNo = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 2].Text);
                            if (Operators.CompareString(sprAOPDetails_Sheet1.Cells[i, 3].Text, "", false) != 0)
                            {
                                InterestHeldInaAssetJson.AddressAL.ResidenceName = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 3].Text);
                            }

                            if (Operators.CompareString(sprAOPDetails_Sheet1.Cells[i, 4].Text, "", false) != 0)
                            {
                                InterestHeldInaAssetJson.AddressAL.RoadOrStreet = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 4].Text);
                            }

                            InterestHeldInaAssetJson.AddressAL.LocalityOrArea = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 5].Text);
                            InterestHeldInaAssetJson.AddressAL.CityOrTownOrDistrict = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 6].Text);
                            InterestHeldInaAssetJson.AddressAL.StateCode = TPITRMod1.EncodeState(sprAOPDetails_Sheet1.Cells[i, 7].Text.Trim());
                            // The country-code split and the PinCode/ZipCode choice follow the
                            // immovable-asset rule, using column 8 for the country and column 9
                            // for the code.
                            if (sprAOPDetails_Sheet1.Cells[i, 8].Text.Contains("-"))
                            {
                                InterestHeldInaAssetJson.AddressAL.CountryCode = Strings.Split(sprAOPDetails_Sheet1.Cells[i, 8].Text, "-")[1];
                                if (Operators.CompareString(Strings.Split(sprAOPDetails_Sheet1.Cells[i, 8].Text, "-")[1], "91", false) != 0)
                                {
                                    InterestHeldInaAssetJson.AddressAL.ZipCode = sprAOPDetails_Sheet1.Cells[i, 9].Text;
                                }
                                else
                                {
                                    InterestHeldInaAssetJson.AddressAL.PinCode = (long)Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[i, 9].Text));
                                }
                            }
                            else
                            {
                                // Unlike the immovable grid, a country cell without a hyphen is
                                // written as "91" here, with a numeric PinCode.
                                InterestHeldInaAssetJson.AddressAL.CountryCode = "91";
                                InterestHeldInaAssetJson.AddressAL.PinCode = (long)Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[i, 9].Text));
                            }

                            // The firm's PAN is copied untrimmed from column 1. The investment in
                            // column 10 is parsed with Val and rounded to even.
                            InterestHeldInaAssetJson.PanOfFirm = sprAOPDetails_Sheet1.Cells[i, 1].Text;
                            InterestHeldInaAssetJson.AssesseInvestment = (long)Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[i, 10].Value));
                            ITR3.ScheduleAL.InterestHeldInaAsset.Add(InterestHeldInaAssetJson);
                        }
                    }

                    // Liability comes from the same text box that can trigger Schedule AL, so a
                    // non-zero liability alone is enough to produce the schedule, and the value is
                    // then written here.
                    ITR3.ScheduleAL.LiabilityInRelatAssets = (long)Math.Round(Conversion.Val(txtScheduleAL.Text));
                }
            }
        }
    }
}
