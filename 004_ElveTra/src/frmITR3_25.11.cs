/*
 * Copies the foreign-income, tax-relief, foreign-asset, spouse-apportionment and asset-liability
 * grids of the form into the ITR3 JSON object passed in by reference. Each section reads its
 * spreadsheet sheet row by row from row 0 up to NonEmptyRowCount minus one. Amounts become whole
 * numbers through Conversion.Val and Math.Round, and dates become year-month-day text. A section
 * object is created only when its sheet or a related control holds data; otherwise that part of
 * ITR3 is left as it was. The foreign-source income grid is regrouped into one entry per country,
 * using column 9 of that grid as a temporary processed marker that is cleared again before
 * Schedule TR is built.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra {

[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
public partial class frmITR3_25 : System.Windows.Forms.Form {
    /// <summary>
    /// Fills ITR3 in place: the reference itself is never reassigned, only its schedule properties.
    /// The sections run in this order: FSI country grouping, clearing of the FSI marker column,
    /// Schedule TR, Schedule FA, Schedule 5A, then Schedule AL. A schedule whose sheet and controls
    /// are empty is not assigned at all. Whatever the caller or an earlier call left in that
    /// property therefore stays in place rather than being cleared.
    /// </summary>
    private void GenerateScheduleFSITRFA5A(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3) {
        // Sum1 to Sum4 collect the unrounded amounts of columns 4 to 7 over all income heads of
        // one country. They are reset at the start of each outer row, so each country total is
        // rounded once at the end instead of being built from head values that were already
        // rounded.
        double Sum1;
        double Sum2;
        double Sum3;
        double Sum4;
        string CountryName;
        string V;
        string V1;
        // i is reused as a found flag for each of the five head searches. A search sets it to 1
        // when it takes a row. The block after each search fills an all-zero head when i is still
        // 0, so i must be reset to 0 before every search.
        int i;
        int i1;
        // i2 is a short, so every row loop in this method converts its bound and its increment
        // with Conversions.ToShort or a checked short cast. The row index range is limited to what
        // a short can hold.
        short i2 = 0;
        // Sum is used only by the Schedule AL part, as the total of column 1 of the movable-asset
        // sheet. Its only role is to decide whether Schedule AL is emitted.
        double Sum = default;
        short loopTo;
        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson itmFSI;
        int loopTo2;
        // An empty FSI sheet skips the whole grouping pass and leaves ITR3.ScheduleFSI as it was.
        // The marker reset further down still runs, with an empty range.
        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0) {
            ITR3.ScheduleFSI = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson();
            ITR3.ScheduleFSI.ScheduleFSIDtls = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson>();
            // NonEmptyRowCount minus one is the last row index visited. When the count is 0 the
            // bound is -1 and the loop body never runs. The decimal subtraction is converted back
            // to short for comparison with i2.
            loopTo = Conversions.ToShort(decimal.Subtract(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1m));
            for (i2 = 0; i2 <= loopTo; i2 = Conversions.ToShort(i2 + 1)) {
                Sum1 = 0d;
                Sum2 = 0d;
                Sum3 = 0d;
                Sum4 = 0d;
                // Column 9 is the processed marker. A row already claimed by an earlier country
                // entry carries "1" here and fails the test on the next line. The method therefore
                // expects column 9 to be blank on every row when it starts; the reset loop after
                // this pass restores that.
                V1 = sprITR2SchdFSI_Sheet1.Cells[i2, 9].Text;
                // A row starts a new country entry only when its country cell (column 0) is filled
                // and it has not yet been claimed. Example: rows 0 X/Salary, 1 Y/Salary, 2
                // X/Capital Gain. Row 0 yields X with salary from row 0 and capital gain from row
                // 2, marking both rows. Row 1 yields Y. Row 2 is skipped because its marker is
                // set.
                if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i2, 0].Text, "", false) != 0 & Operators.CompareString(V1, "", false) == 0) {
                    // A fresh detail object is built for each starting row. It is appended to the
                    // list only after all five heads and the totals are filled.
                    itmFSI = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson();
                    itmFSI.CountryName = sprITR2SchdFSI_Sheet1.Cells[i2, 0].Text;
                    // CountryName keeps the exact cell text so the five head searches can compare
                    // other rows against it. Country code and tax identification number come only
                    // from the starting row. Later rows of the same country contribute amounts but
                    // not these identifiers.
                    CountryName = sprITR2SchdFSI_Sheet1.Cells[i2, 0].Text;
                    itmFSI.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[i2, 1].Text;
                    itmFSI.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[i2, 2].Text;
                    // The starting row is marked before any head search runs, so it is claimed
                    // even if its column 3 matches none of the five head labels. Such a row then
                    // contributes to no head and to no total, and no later entry picks it up.
                    sprITR2SchdFSI_Sheet1.Cells[i2, 9].Text = "1";
                    // Sal;HP;CG;OS;BI
                    V = "";
                    // Each of the five searches scans from the current row i2 to the last row,
                    // never earlier rows. Any earlier unclaimed row with the same filled country
                    // would already have started its own entry at its own index, so earlier rows
                    // need no search.
                    i = 0;
                    var loopTo6 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = i2; i1 <= loopTo6; i1 = checked(i1 + 1)) {
                        V = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                        // Both the country text and the head label in column 3 must match exactly;
                        // CompareString with false is a binary, case-sensitive comparison. The
                        // search stops at the first match through break. A second row with the
                        // same country and the Salary label stays unmarked and later starts a
                        // separate entry for that same country.
                        if (Operators.CompareString(CountryName, V, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "Salary", false) == 0) {
                            // Setting i to 1 here stops the zero-fill block after the loop from
                            // overwriting the head just built from the sheet.
                            i = 1;
                            // The matched row is claimed, so the outer loop will not turn it into
                            // a country entry of its own when i2 reaches it.
                            sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                            itmFSI.IncFromSal = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            // Conversion.Val takes the leading numeric part of the cell value, so
                            // text with no leading number gives 0. Math.Round then rounds halves
                            // to the nearest even number, so 2.5 becomes 2 and 3.5 becomes 4. The
                            // unrounded Val result is what goes into the matching Sum on the next
                            // line.
                            itmFSI.IncFromSal.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                            Sum1 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value));
                            itmFSI.IncFromSal.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                            Sum2 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value));
                            itmFSI.IncFromSal.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                            Sum3 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value));
                            itmFSI.IncFromSal.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                            Sum4 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value));
                            // The relief-section text in column 8 is copied as shown, without
                            // trimming or conversion.
                            itmFSI.IncFromSal.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                            break;
                        }
                    }
                    // When no row of this country carries the head, the head is still emitted with
                    // every amount 0 and an empty relief text. After all five searches, each
                    // country entry therefore always holds all five head objects.
                    if (i == 0) {
                        itmFSI.IncFromSal = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                        itmFSI.IncFromSal.IncFrmOutsideInd = 0L;
                        itmFSI.IncFromSal.TaxPaidOutsideInd = 0L;
                        itmFSI.IncFromSal.TaxPayableinInd = 0L;
                        itmFSI.IncFromSal.TaxReliefinInd = 0L;
                        itmFSI.IncFromSal.DTAAReliefUs90or90A = "";
                    }
                    // The House Property search follows the same rules as the salary search: start
                    // at i2, exact case-sensitive match, first row only, then claim it. Its
                    // amounts add to the same four country sums.
                    i = 0;
                    var loopTo7 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = i2; i1 <= loopTo7; i1 = checked(i1 + 1)) {
                        V = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                        if (Operators.CompareString(CountryName, V, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "House Property", false) == 0) {
                            i = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                            itmFSI.IncFromHP = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            itmFSI.IncFromHP.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                            Sum1 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value));
                            itmFSI.IncFromHP.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                            Sum2 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value));
                            itmFSI.IncFromHP.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                            Sum3 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value));
                            itmFSI.IncFromHP.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                            Sum4 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value));
                            itmFSI.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                            break;
                        }
                    }
                    // The zero-filled House Property head is used when the country has no row with
                    // that exact label.
                    if (i == 0) {
                        itmFSI.IncFromHP = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                        itmFSI.IncFromHP.IncFrmOutsideInd = 0L;
                        itmFSI.IncFromHP.TaxPaidOutsideInd = 0L;
                        itmFSI.IncFromHP.TaxPayableinInd = 0L;
                        itmFSI.IncFromHP.TaxReliefinInd = 0L;
                        itmFSI.IncFromHP.DTAAReliefUs90or90A = "";
                    }
                    // The business-income search matches the label "Business or Profession"
                    // literally. A row whose column 3 holds a shorter or differently spaced form
                    // is not matched by any search, and its amounts are dropped from this country.
                    i = 0;
                    var loopTo8 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = i2; i1 <= loopTo8; i1 = checked(i1 + 1)) {
                        V = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                        if (Operators.CompareString(CountryName, V, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "Business or Profession", false) == 0) {
                            i = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                            itmFSI.IncFromBusiness = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            itmFSI.IncFromBusiness.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                            Sum1 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value));
                            itmFSI.IncFromBusiness.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                            Sum2 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value));
                            itmFSI.IncFromBusiness.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                            Sum3 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value));
                            itmFSI.IncFromBusiness.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                            Sum4 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value));
                            itmFSI.IncFromBusiness.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                            break;
                        }
                    }
                    // A country without a business row gets a business head with zero amounts and
                    // an empty relief text.
                    if (i == 0) {
                        itmFSI.IncFromBusiness = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                        itmFSI.IncFromBusiness.IncFrmOutsideInd = 0L;
                        itmFSI.IncFromBusiness.TaxPaidOutsideInd = 0L;
                        itmFSI.IncFromBusiness.TaxPayableinInd = 0L;
                        itmFSI.IncFromBusiness.TaxReliefinInd = 0L;
                        itmFSI.IncFromBusiness.DTAAReliefUs90or90A = "";
                    }
                    // The capital-gain search uses the same scan from i2 and the same
                    // claim-and-break pattern. Only the first matching row per country is folded
                    // into this entry.
                    i = 0;
                    var loopTo9 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = i2; i1 <= loopTo9; i1 = checked(i1 + 1)) {
                        V = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                        if (Operators.CompareString(CountryName, V, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "Capital Gain", false) == 0) {
                            i = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                            itmFSI.IncCapGain = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            itmFSI.IncCapGain.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                            Sum1 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value));
                            itmFSI.IncCapGain.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                            Sum2 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value));
                            itmFSI.IncCapGain.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                            Sum3 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value));
                            itmFSI.IncCapGain.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                            Sum4 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value));
                            itmFSI.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                            break;
                        }
                    }
                    // Zero capital-gain head for countries without such a row.
                    if (i == 0) {
                        itmFSI.IncCapGain = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                        itmFSI.IncCapGain.IncFrmOutsideInd = 0L;
                        itmFSI.IncCapGain.TaxPaidOutsideInd = 0L;
                        itmFSI.IncCapGain.TaxPayableinInd = 0L;
                        itmFSI.IncCapGain.TaxReliefinInd = 0L;
                        itmFSI.IncCapGain.DTAAReliefUs90or90A = "";
                    }
                    // The other-sources search is the last of the five. After it, every row of
                    // this country with a recognised label, at or after i2 and first of its label,
                    // is claimed.
                    i = 0;
                    var loopTo10 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = i2; i1 <= loopTo10; i1 = checked(i1 + 1)) {
                        V = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                        if (Operators.CompareString(CountryName, V, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 3].Text, "Other Sources", false) == 0) {
                            i = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                            itmFSI.IncOthSrc = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                            itmFSI.IncOthSrc.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value)));
                            Sum1 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 4].Value));
                            itmFSI.IncOthSrc.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value)));
                            Sum2 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 5].Value));
                            itmFSI.IncOthSrc.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value)));
                            Sum3 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 6].Value));
                            itmFSI.IncOthSrc.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value)));
                            Sum4 += Conversions.ToDouble(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i1, 7].Value));
                            itmFSI.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i1, 8].Text;
                            break;
                        }
                    }
                    // Zero other-sources head for countries without such a row.
                    if (i == 0) {
                        itmFSI.IncOthSrc = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
                        itmFSI.IncOthSrc.IncFrmOutsideInd = 0L;
                        itmFSI.IncOthSrc.TaxPaidOutsideInd = 0L;
                        itmFSI.IncOthSrc.TaxPayableinInd = 0L;
                        itmFSI.IncOthSrc.TaxReliefinInd = 0L;
                        itmFSI.IncOthSrc.DTAAReliefUs90or90A = "";
                    }
                    // Totals are rounded from the unrounded sums, not added from the rounded
                    // heads. Example: salary 1000.4 and other sources 500.4 give heads of 1000 and
                    // 500, but the total rounds 1500.8 to 1501. The total can therefore differ by
                    // one from the sum of the head values.
                    itmFSI.TotalCountryWise = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJSon();
                    itmFSI.TotalCountryWise.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Sum1));
                    itmFSI.TotalCountryWise.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Sum2));
                    itmFSI.TotalCountryWise.TaxPayableinInd = Conversions.ToLong(Math.Round(Sum3));
                    itmFSI.TotalCountryWise.TaxReliefinInd = Conversions.ToLong(Math.Round(Sum4));
                    // Entries are appended in the order of the rows that start them, so country
                    // order in the JSON follows each country's first appearance in the grid.
                    ITR3.ScheduleFSI.ScheduleFSIDtls.Add(itmFSI);
                }
            }
        }

        // REset Flag
        loopTo2 = Conversions.ToShort(decimal.Subtract(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1m));
        // Clears column 9 on every row within NonEmptyRowCount, so the next call starts with no
        // row claimed. Without it, a second export would see every filled row as already processed
        // and produce an empty ScheduleFSI list. When the sheet is empty the range is 0 to -1 and
        // nothing runs.
        for (i2 = 0; i2 <= loopTo2; i2 = Conversions.ToShort(i2 + 1))
            sprITR2SchdFSI_Sheet1.Cells[i2, 9].Text = "";
        // Schedule TR maps one sheet row to one entry, with no country grouping and no check for a
        // blank country cell. Every row up to NonEmptyRowCount becomes an entry.
        if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0) {
            ITR3.ScheduleTR1 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleTR1Json();
            ITR3.ScheduleTR1.ScheduleTR = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson>();
            var loopTo11 = Conversions.ToShort(decimal.Subtract(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1m));
            for (i2 = 0; i2 <= loopTo11; i2 = Conversions.ToShort(i2 + 1)) {
                BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson scTR = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson();
                scTR.CountryName = sprITR2SchdTR_Sheet1.Cells[i2, 0].Text;
                scTR.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[i2, 1].Text;
                scTR.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[i2, 2].Text;
                // Tax paid (column 3) and tax relief (column 4) go through the same Val and
                // round-half-to-even conversion as the FSI amounts.
                scTR.TaxPaidOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i2, 3].Value)));
                scTR.TaxReliefOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i2, 4].Value)));

                // The section text is assigned only when the cell is non-empty. A blank cell
                // leaves the property at whatever a new ScheduleTRJson holds.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i2, 5].Text, "", false) != 0) {
                    scTR.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i2, 5].Text;
                }
                ITR3.ScheduleTR1.ScheduleTR.Add(scTR);
            }
            // The four totals are read from text boxes elsewhere on the form, not summed from the
            // rows here. They agree with the grid only if those boxes were computed from it.
            ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(txtTotTaxOnFSI.Text)));
            ITR3.ScheduleTR1.TotalTaxReliefOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(txtTxReliefUS90A.Text)));
            ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA = Conversions.ToLong(Math.Round(Conversion.Val(txtTotIncDTAAppl.Text)));
            ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = Conversions.ToLong(Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text)));
            // The flag has three outcomes. Exactly "Yes" in cboTR gives YES, with the refund
            // amount and the assessment-year text. Any other combo text with a non-zero refund box
            // gives YES but leaves AmtTaxRefunded and AssmtYrTaxRelief unset. Otherwise the flag
            // is NO. For example, "No" with a refund of 250 still yields YES.
            if (Operators.CompareString(cboTR.Text, "Yes", false) == 0) {
                ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                ITR3.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(Math.Round(Conversion.Val(txtTotalTaxRefund.Text)));
                ITR3.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
            }
            else if (Conversion.Val(txtTotalTaxRefund.Text) != 0d) {
                ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
            }
            else {
                ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
            }
        }
        // ScheduleFA is created when any one of the ten foreign-asset sheets has rows. The |
        // operator evaluates every count. Each sub-list below then tests its own sheet, apart from
        // the custodial-account list.
        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0) {
            ITR3.ScheduleFA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson();
            // The foreign bank list is built only when that sheet has rows. Otherwise
            // DetailsForiegnBank keeps the value a new ScheduleFAJson gives it.
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0) {
                ITR3.ScheduleFA.DetailsForiegnBank = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsForiegnBankJson>();
                var loopTo12 = Conversions.ToShort(decimal.Subtract(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1m));
                for (i2 = 0; i2 <= loopTo12; i2 = Conversions.ToShort(i2 + 1)) {
                    BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsForiegnBankJson scFA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsForiegnBankJson();
                    scFA.CountryName = sprSchITR2FAA_Sheet1.Cells[i2, 0].Text;
                    scFA.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[i2, 1].Text;
                    // Bank name and address are trimmed. Zip code and account number are copied
                    // exactly as shown.
                    scFA.Bankname = sprSchITR2FAA_Sheet1.Cells[i2, 2].Text.Trim();
                    scFA.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[i2, 3].Text.Trim();
                    scFA.ZipCode = sprSchITR2FAA_Sheet1.Cells[i2, 4].Text;
                    scFA.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i2, 5].Text;
                    // Owner status comes from the cell's Value rather than its displayed Text,
                    // converted to string.
                    scFA.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i2, 6].Value);
                    // A date cell is used only when Information.IsDate accepts its text. It is
                    // then reformatted as four-digit year, month and day joined by hyphens. Text
                    // not recognised as a date becomes an empty string rather than raising an
                    // error.
                    if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i2, 7].Text)) {
                        scFA.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i2, 7].Text).ToString("yyyy-MM-dd");
                    }
                    else {
                        scFA.AccOpenDate = "";
                    }
                    // Peak balance, closing balance and accrued interest are rounded like the
                    // other amounts.
                    scFA.PeakBalanceDuringYear = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i2, 8].Value)));
                    scFA.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i2, 9].Value)));
                    scFA.IntrstAccured = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i2, 10].Value)));
                    ITR3.ScheduleFA.DetailsForiegnBank.Add(scFA);
                }
            }
            // Unlike the other lists, this one is created whenever ScheduleFA is created, even
            // when its own sheet is empty. The loop range is then 0 to -1, so an empty list is
            // assigned instead of the property being left as it was.
            ITR3.ScheduleFA.DtlsForeignCustodialAcc = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson>();
            {
                var loopTo13 = Conversions.ToShort(decimal.Subtract(sprSchITR2FA2_Sheet1.NonEmptyRowCount, 1m));
                for (i2 = 0; i2 <= loopTo13; i2 = Conversions.ToShort(i2 + 1)) {
                    BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson scFA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson();
                    scFA.CountryName = sprSchITR2FA2_Sheet1.Cells[i2, 0].Text;
                    scFA.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[i2, 1].Text;
                    scFA.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[i2, 2].Text.Trim();
                    scFA.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[i2, 3].Text.Trim();
                    scFA.ZipCode = sprSchITR2FA2_Sheet1.Cells[i2, 4].Text;
                    scFA.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i2, 5].Text;
                    // Status (column 6) and nature of amount (column 11) are taken from cell
                    // Value. Name and address are trimmed, and the account number is not.
                    scFA.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i2, 6].Value);
                    if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i2, 7].Text)) {
                        scFA.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i2, 7].Text).ToString("yyyy-MM-dd");
                    }
                    else {
                        scFA.AccOpenDate = "";
                    }
                    scFA.PeakBalanceDuringPeriod = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i2, 8].Value)));
                    scFA.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i2, 9].Value)));
                    scFA.GrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i2, 10].Value)));
                    scFA.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i2, 11].Value);
                    ITR3.ScheduleFA.DtlsForeignCustodialAcc.Add(scFA);
                }
                // The != 0 test here behaves like > 0, since NonEmptyRowCount does not go below
                // zero in this code's use.
                if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0) {
                    ITR3.ScheduleFA.DtlsForeignEquityDebtInterest = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
                    var loopTo14 = Conversions.ToShort(decimal.Subtract(sprSchITR2FA3_Sheet1.NonEmptyRowCount, 1m));
                    for (i2 = 0; i2 <= loopTo14; i2 = Conversions.ToShort(i2 + 1)) {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson scFA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
                        scFA.CountryName = sprSchITR2FA3_Sheet1.Cells[i2, 0].Text;
                        scFA.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[i2, 1].Text;
                        scFA.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[i2, 2].Text.Trim();
                        scFA.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[i2, 3].Text.Trim();
                        scFA.ZipCode = sprSchITR2FA3_Sheet1.Cells[i2, 4].Text;
                        // Nature of entity is copied without trimming, while entity name and
                        // address are trimmed.
                        scFA.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i2, 5].Text;
                        if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i2, 6].Text)) {
                            scFA.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i2, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            scFA.InterestAcquiringDate = "";
                        }
                        // Columns 7 to 11 hold initial investment, peak, closing, gross amount
                        // paid or credited, and gross proceeds. Each is rounded to a whole number.
                        scFA.InitialValOfInvstmnt = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i2, 7].Value)));
                        scFA.PeakBalanceDuringPeriod = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i2, 8].Value)));
                        scFA.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i2, 9].Value)));
                        scFA.TotGrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i2, 10].Value)));
                        scFA.TotGrossProceeds = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i2, 11].Value)));
                        ITR3.ScheduleFA.DtlsForeignEquityDebtInterest.Add(scFA);
                    }
                }
                // The cash-value insurance list is built only when its sheet has rows.
                if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0) {
                    ITR3.ScheduleFA.DtlsForeignCashValueInsurance = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
                    var loopTo15 = Conversions.ToShort(decimal.Subtract(sprSchITR2FA4_Sheet1.NonEmptyRowCount, 1m));
                    for (i2 = 0; i2 <= loopTo15; i2 = Conversions.ToShort(i2 + 1)) {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson scFA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
                        scFA.CountryName = sprSchITR2FA4_Sheet1.Cells[i2, 0].Text;
                        scFA.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[i2, 1].Text;
                        scFA.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[i2, 2].Text.Trim();
                        scFA.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[i2, 3].Text.Trim();
                        scFA.ZipCode = sprSchITR2FA4_Sheet1.Cells[i2, 4].Text;
                        // The contract date sits in column 5 of this sheet and follows the same
                        // IsDate rule, with an empty string when the text is not recognised.
                        if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i2, 5].Text)) {
                            scFA.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i2, 5].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            scFA.ContractDate = "";
                        }
                        scFA.CashValOrSurrenderVal = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i2, 6].Value)));
                        scFA.TotGrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i2, 7].Value)));
                        ITR3.ScheduleFA.DtlsForeignCashValueInsurance.Add(scFA);
                    }
                }
                // This sheet keeps its zip code in the last column, 13, which is read before the
                // other columns. Nature of entity is column 2 and name is column 3.
                if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0) {
                    ITR3.ScheduleFA.DetailsFinancialInterest = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson>();
                    var loopTo16 = Conversions.ToShort(decimal.Subtract(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1m));
                    for (i2 = 0; i2 <= loopTo16; i2 = Conversions.ToShort(i2 + 1)) {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson scFA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson();
                        scFA.CountryName = sprITR2SchFAB_Sheet1.Cells[i2, 0].Text;
                        scFA.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[i2, 1].Text;
                        scFA.ZipCode = sprITR2SchFAB_Sheet1.Cells[i2, 13].Text;
                        // Nature of entity is set only when non-empty and is otherwise left unset.
                        // NatureOfInt and IncTaxSch below instead get an empty string when blank,
                        // and take the cell Value when filled.
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i2, 2].Text, "", false) != 0) {
                            scFA.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[i2, 2].Text.Trim();
                        }
                        scFA.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i2, 3].Text;
                        scFA.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i2, 4].Text;
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i2, 5].Text, "", false) != 0) {
                            scFA.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i2, 5].Value);
                        }
                        else {
                            scFA.NatureOfInt = "";
                        }
                        if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i2, 6].Text)) {
                            scFA.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i2, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            scFA.DateHeld = "";
                        }
                        // These amounts turn the Val result into text and then into a long. They
                        // do not go through Math.Round as the bank and custodial amounts above do.
                        scFA.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i2, 7].Value)));
                        scFA.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i2, 8].Value)));
                        // Nature of income and the schedule number are trimmed before being
                        // stored.
                        scFA.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i2, 9].Text);
                        scFA.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i2, 10].Value)));
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i2, 11].Text, "", false) != 0) {
                            scFA.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i2, 11].Value);
                        }
                        else {
                            scFA.IncTaxSch = "";
                        }
                        scFA.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i2, 12].Text.Trim());
                        ITR3.ScheduleFA.DetailsFinancialInterest.Add(scFA);
                    }
                }
                // The immovable-property sheet has its zip code in column 11. The property address
                // is assigned only when non-empty and is otherwise left unset.
                if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0) {
                    ITR3.ScheduleFA.DetailsImmovableProperty = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson>();
                    var loopTo17 = Conversions.ToShort(decimal.Subtract(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1m));
                    for (i2 = 0; i2 <= loopTo17; i2 = Conversions.ToShort(i2 + 1)) {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson ScAssets = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson();
                        ScAssets.CountryName = sprITR2SchFAC_Sheet1.Cells[i2, 0].Text;
                        ScAssets.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[i2, 1].Text;
                        ScAssets.ZipCode = sprITR2SchFAC_Sheet1.Cells[i2, 11].Text;
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i2, 2].Text, "", false) != 0) {
                            ScAssets.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i2, 2].Text;
                        }
                        // Ownership takes the cell Value when the displayed text is filled, and an
                        // empty string when it is blank.
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i2, 3].Text, "", false) != 0) {
                            ScAssets.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i2, 3].Value);
                        }
                        else {
                            ScAssets.Ownership = "";
                        }
                        if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i2, 4].Text)) {
                            ScAssets.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i2, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            ScAssets.DateOfAcq = "";
                        }
                        // Investment, income derived and taxable amount use the same
                        // text-then-long conversion as the financial-interest rows.
                        ScAssets.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i2, 5].Value)));
                        ScAssets.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i2, 6].Value)));
                        ScAssets.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i2, 7].Text);
                        ScAssets.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i2, 8].Value)));
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i2, 9].Text, "", false) != 0) {
                            ScAssets.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i2, 9].Value);
                        }
                        else {
                            ScAssets.IncTaxSch = "";
                        }
                        ScAssets.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i2, 10].Text);
                        ITR3.ScheduleFA.DetailsImmovableProperty.Add(ScAssets);
                    }
                }
                // The other-assets sheet also puts zip code in column 11. Here the country code is
                // trimmed, unlike in the two sheets before it.
                if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0) {
                    ITR3.ScheduleFA.DetailsOthAssets = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOthAssetsJson>();
                    var loopTo18 = Conversions.ToShort(decimal.Subtract(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1m));
                    for (i2 = 0; i2 <= loopTo18; i2 = Conversions.ToShort(i2 + 1)) {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOthAssetsJson scFA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOthAssetsJson();
                        scFA.CountryName = sprITR2SchFAD_Sheet1.Cells[i2, 0].Text;
                        scFA.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i2, 1].Text);
                        scFA.ZipCode = sprITR2SchFAD_Sheet1.Cells[i2, 11].Text;
                        scFA.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i2, 2].Text;
                        if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[i2, 3].Text, "", false) != 0) {
                            scFA.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i2, 3].Value);
                        }
                        else {
                            scFA.Ownership = "";
                        }
                        // The acquisition date is in column 4 and becomes an empty string when not
                        // recognised as a date.
                        if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i2, 4].Text)) {
                            scFA.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i2, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            scFA.DateOfAcq = "";
                        }
                        scFA.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i2, 5].Value)));
                        scFA.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i2, 6].Value)));
                        scFA.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i2, 7].Text);
                        scFA.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i2, 8].Value)));
                        if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[i2, 9].Text, "", false) != 0) {
                            scFA.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i2, 9].Value);
                        }
                        else {
                            scFA.IncTaxSch = "";
                        }
                        scFA.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i2, 10].Text);
                        ITR3.ScheduleFA.DetailsOthAssets.Add(scFA);
                    }
                }
                // In the signing-authority sheet, columns 0 to 9 hold institution, address, name
                // in account, account number, peak, tax flag, accrued income, offered amount,
                // schedule and schedule number. Country, country code and zip follow in columns 10
                // to 12. Every text field is trimmed.
                if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0) {
                    ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
                    var loopTo19 = Conversions.ToShort(decimal.Subtract(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1m));
                    for (i2 = 0; i2 <= loopTo19; i2 = Conversions.ToShort(i2 + 1)) {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson scAssets = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
                        scAssets.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i2, 0].Text);
                        scAssets.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i2, 1].Text);
                        scAssets.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i2, 10].Text);
                        scAssets.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i2, 11].Text);
                        scAssets.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i2, 12].Text);
                        scAssets.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i2, 2].Text);
                        scAssets.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i2, 3].Text);
                        scAssets.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i2, 4].Value)));
                        // A blank tax flag is sent as "N". A filled one passes the cell Value on
                        // as text.
                        if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i2, 5].Text, "", false) != 0) {
                            scAssets.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i2, 5].Value);
                        }
                        else {
                            scAssets.IncAccuredTaxFlag = "N";
                        }
                        // Accrued income and offered amount use the text-then-long conversion.
                        scAssets.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i2, 6].Value)));
                        scAssets.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i2, 7].Value)));
                        if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i2, 8].Text, "", false) != 0) {
                            scAssets.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i2, 8].Value);
                        }
                        else {
                            scAssets.IncOfferedSch = "";
                        }
                        scAssets.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i2, 9].Text);
                        ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(scAssets);
                    }
                }
                // The trust sheet spans columns 0 to 16, with zip code last in column 16. Trust,
                // other trustees, settlor and beneficiaries each take a name column followed by an
                // address column.
                if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0) {
                    ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
                    var loopTo20 = Conversions.ToShort(decimal.Subtract(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1m));
                    for (i2 = 0; i2 <= loopTo20; i2 = Conversions.ToShort(i2 + 1)) {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson scAssets = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
                        scAssets.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 0].Text);
                        scAssets.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 1].Text);
                        scAssets.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 16].Text);
                        scAssets.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 2].Text);
                        scAssets.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 3].Text);
                        scAssets.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 4].Text);
                        scAssets.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 5].Text);
                        scAssets.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 6].Text);
                        scAssets.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 7].Text);
                        scAssets.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 8].Text);
                        scAssets.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 9].Text);
                        if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i2, 10].Text)) {
                            scAssets.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i2, 10].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            scAssets.DateHeld = "";
                        }
                        // The income-derived flag defaults to "N" when blank, as in the
                        // signing-authority rows.
                        if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[i2, 11].Text, "", false) != 0) {
                            scAssets.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i2, 11].Value);
                        }
                        else {
                            scAssets.IncDrvTaxFlag = "N";
                        }
                        // Income from the trust (column 12) and offered amount (column 13) use the
                        // text-then-long conversion.
                        scAssets.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i2, 12].Value)));
                        scAssets.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i2, 13].Value)));
                        if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[i2, 14].Text, "", false) != 0) {
                            scAssets.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i2, 14].Value);
                        }
                        else {
                            scAssets.IncOfferedSch = "";
                        }
                        scAssets.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i2, 15].Text);
                        ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(scAssets);
                    }
                }
                // In the other-sources sheet, IncDerived uses the text-then-long conversion while
                // IncOfferedAmt below uses Math.Round. The two amounts of one row are therefore
                // converted differently.
                if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0) {
                    ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
                    var loopTo21 = Conversions.ToShort(decimal.Subtract(sprITR2SchFAG_Sheet1.NonEmptyRowCount, 1m));
                    for (i2 = 0; i2 <= loopTo21; i2 = Conversions.ToShort(i2 + 1)) {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson scAssets = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
                        scAssets.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i2, 0].Text);
                        scAssets.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i2, 1].Text);
                        scAssets.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i2, 10].Text);
                        scAssets.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i2, 2].Text);
                        scAssets.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i2, 3].Text);
                        scAssets.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i2, 4].Value)));
                        scAssets.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i2, 5].Text);
                        if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[i2, 6].Text, "", false) != 0) {
                            scAssets.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i2, 6].Value);
                        }
                        else {
                            // A blank tax flag becomes "N". A blank schedule cell becomes an empty
                            // string.
                            scAssets.IncDrvTaxFlag = "N";
                        }
                        scAssets.IncOfferedAmt = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i2, 7].Value)));
                        if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[i2, 8].Text, "", false) != 0) {
                            scAssets.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i2, 8].Value);
                        }
                        else {
                            scAssets.IncOfferedSch = "";
                        }
                        scAssets.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i2, 9].Text);
                        ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(scAssets);
                    }
                }
            }
        }
        // Schedule 5A is built only when cboSch5A reads exactly "Yes", compared case-sensitively.
        // Otherwise ITR3.Schedule5A2014 keeps its previous value.
        if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0) {
            ITR3.Schedule5A2014 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule5A2014Json();
            // The spouse details sit at fixed cells: name at row 0 column 2, PAN at row 1 column
            // 2, and Aadhaar at row 1 column 4. They are copied without trimming.
            ITR3.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
            ITR3.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
            ITR3.Schedule5A2014.AadhaarOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 4].Text;
            // Rows 3 to 6 hold one income head each. Columns 2 to 5 hold income received, the
            // spouse's apportioned amount, TDS deducted and the spouse's apportioned TDS.
            ITR3.Schedule5A2014.HPHeadIncome = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
            ITR3.Schedule5A2014.HPHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 2].Value)));
            ITR3.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 3].Value)));
            ITR3.Schedule5A2014.HPHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 4].Value)));
            ITR3.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 5].Value)));
            ITR3.Schedule5A2014.BusHeadIncome = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
            ITR3.Schedule5A2014.BusHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 2].Value)));
            ITR3.Schedule5A2014.BusHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 3].Value)));
            ITR3.Schedule5A2014.BusHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 4].Value)));
            ITR3.Schedule5A2014.BusHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 5].Value)));
            ITR3.Schedule5A2014.CapGainHeadIncome = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
            ITR3.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 2].Value)));
            ITR3.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 3].Value)));
            ITR3.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 4].Value)));
            ITR3.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 5].Value)));
            ITR3.Schedule5A2014.OtherSourcesHeadIncome = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
            ITR3.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 2].Value)));
            ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 3].Value)));
            ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 4].Value)));
            ITR3.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 5].Value)));
            // The total head is read from row 7 of the sheet as displayed, not summed from rows 3
            // to 6 here.
            ITR3.Schedule5A2014.TotalHeadIncome = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
            ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[7, 2].Value)));
            ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[7, 3].Value)));
            ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[7, 4].Value)));
            ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[7, 5].Value)));
        }

        // Schedule AL
        var loopTo22 = checked((short)(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1));
        // Adds the Val of column 1 over every non-empty row of the movable-asset sheet, including
        // rows 0 and 4, which map to no field below. Positive and negative values can cancel: 10
        // and -10 give 0, and that test then does not trigger Schedule AL.
        for (i2 = 0; i2 <= loopTo22; i2 = checked((short)(i2 + 1)))
            Sum = Sum + Conversions.ToDouble(Conversion.Val(sprSchAlMobable_Sheet1.Cells[i2, 1].Value));
        // Schedule AL is emitted when balance total income is strictly above 5000000, the
        // liability box is non-zero, the movable sum is non-zero, or any immovable-asset row
        // exists. An income of exactly 5000000 alone does not trigger it.
        if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000d | Conversion.Val(txtScheduleAL.Text) != 0d | Sum != 0d | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0) {
            ITR3.ScheduleAL = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson();
            // The immovable-asset list is built only when that sheet has rows. MovableAsset below
            // is created in every case that reaches this block.
            if (sprImmovableAsset_Sheet1.NonEmptyRowCount > 0) {
                ITR3.ScheduleAL.ImmovableDetails = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson>();
                var loopTo23 = Conversions.ToShort(decimal.Subtract(sprImmovableAsset_Sheet1.NonEmptyRowCount, 1m));
                for (i2 = 0; i2 <= loopTo23; i2 = Conversions.ToShort(i2 + 1)) {
                    BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson scAssets = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson();
                    // The description is trimmed. The address parts after it are copied untrimmed.
                    scAssets.Description = sprImmovableAsset_Sheet1.Cells[i2, 0].Text.Trim();
                    scAssets.AddressAL = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.AddressALJson();
                    scAssets.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[i2, 1].Text;
                    // The residence name is assigned only when filled. Residence number, road,
                    // locality and city are always assigned, even when blank.
                    if (Operators.CompareString(sprImmovableAsset_Sheet1.Cells[i2, 2].Text, "", false) != 0) {
                        scAssets.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[i2, 2].Text;
                    }
                    scAssets.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[i2, 3].Text;
                    scAssets.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[i2, 4].Text;
                    scAssets.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[i2, 5].Text;
                    // The state cell text is passed to TPITRMod1.EncodeState, and its result is
                    // stored as the state code.
                    scAssets.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[i2, 6].Text);
                    // The country cell is split on "-" and element 1 becomes the country code.
                    // "Abc-44" gives "44", and the zip code is then copied as text from column 8.
                    // "Abc-91" gives "91", and column 8 becomes a numeric PinCode instead. With
                    // "A-B-44", element 1 is "B".
                    if (sprImmovableAsset_Sheet1.Cells[i2, 7].Text.Contains("-")) {
                        scAssets.AddressAL.CountryCode = Strings.Split(sprImmovableAsset_Sheet1.Cells[i2, 7].Text, "-", -1, CompareMethod.Binary)[1];
                        if (Operators.CompareString(Strings.Split(sprImmovableAsset_Sheet1.Cells[i2, 7].Text, "-", -1, CompareMethod.Binary)[1], "91", false) != 0) {
                            scAssets.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[i2, 8].Text;
                        }
                        else {
                            scAssets.AddressAL.PinCode = Conversions.ToLong(Math.Round(Conversion.Val(sprImmovableAsset_Sheet1.Cells[i2, 8].Text)));
                        }
                    }
                    else {
                        // Without a hyphen the country code is an empty string and column 8 is
                        // stored as a numeric PinCode.
                        scAssets.AddressAL.CountryCode = "";
                        scAssets.AddressAL.PinCode = Conversions.ToLong(Math.Round(Conversion.Val(sprImmovableAsset_Sheet1.Cells[i2, 8].Text)));
                    }
                    // The amount text is converted directly with Conversions.ToLong, without Val,
                    // so the cell must hold a number. Text that is blank or not numeric makes the
                    // conversion throw.
                    scAssets.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[i2, 9].Text);
                    ITR3.ScheduleAL.ImmovableDetails.Add(scAssets);
                }
            }
            // Movable Asset
            ITR3.ScheduleAL.MovableAsset = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.MovableAssetJson();
            ITR3.ScheduleAL.MovableAsset.DepositsInBank = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[5, 1].Value)));
            ITR3.ScheduleAL.MovableAsset.SharesAndSecurities = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[6, 1].Value)));
            ITR3.ScheduleAL.MovableAsset.InsurancePolicies = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[7, 1].Value)));
            ITR3.ScheduleAL.MovableAsset.LoansAndAdvancesGiven = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[8, 1].Value)));
            ITR3.ScheduleAL.MovableAsset.CashInHand = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[9, 1].Value)));
            ITR3.ScheduleAL.MovableAsset.JewelleryBullionEtc = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[1, 1].Value)));
            ITR3.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[2, 1].Value)));
            ITR3.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAlMobable_Sheet1.Cells[3, 1].Value)));
            // The interest flag is "Y" exactly when the AOP sheet has rows. The same condition on
            // the next line decides whether the list is built.
            ITR3.ScheduleAL.InterstAOPFlag = sprAOPDetails_Sheet1.NonEmptyRowCount > 0 ? "Y" : "N";
            if (sprAOPDetails_Sheet1.NonEmptyRowCount > 0) {
                ITR3.ScheduleAL.InterestHeldInaAsset = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson>();
                var loopTo24 = Conversions.ToShort(decimal.Subtract(sprAOPDetails_Sheet1.NonEmptyRowCount, 1m));
                for (i2 = 0; i2 <= loopTo24; i2 = Conversions.ToShort(i2 + 1)) {
                    BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson scInterestHeldInaAsset = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson();
                    scInterestHeldInaAsset.NameOfFirm = sprAOPDetails_Sheet1.Cells[i2, 0].Text.Trim();
                    scInterestHeldInaAsset.AddressAL = new BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleALJson.AddressALJson();
                    // Residence number, locality, city and state are trimmed and always assigned.
                    // Residence name and road are assigned only when non-empty.
                    scInterestHeldInaAsset.AddressAL.ResidenceNo = Strings.Trim(sprAOPDetails_Sheet1.Cells[i2, 2].Text);
                    if (Operators.CompareString(sprAOPDetails_Sheet1.Cells[i2, 3].Text, "", false) != 0) {
                        scInterestHeldInaAsset.AddressAL.ResidenceName = Strings.Trim(sprAOPDetails_Sheet1.Cells[i2, 3].Text);
                    }
                    if (Operators.CompareString(sprAOPDetails_Sheet1.Cells[i2, 4].Text, "", false) != 0) {
                        scInterestHeldInaAsset.AddressAL.RoadOrStreet = Strings.Trim(sprAOPDetails_Sheet1.Cells[i2, 4].Text);
                    }
                    scInterestHeldInaAsset.AddressAL.LocalityOrArea = Strings.Trim(sprAOPDetails_Sheet1.Cells[i2, 5].Text);
                    scInterestHeldInaAsset.AddressAL.CityOrTownOrDistrict = Strings.Trim(sprAOPDetails_Sheet1.Cells[i2, 6].Text);
                    scInterestHeldInaAsset.AddressAL.StateCode = TPITRMod1.EncodeState(sprAOPDetails_Sheet1.Cells[i2, 7].Text.Trim());
                    // This uses the same hyphen split as the immovable rows. A cell without a
                    // hyphen here gets country code "91" with a numeric PinCode, whereas an
                    // immovable row without a hyphen gets an empty country code.
                    if (sprAOPDetails_Sheet1.Cells[i2, 8].Text.Contains("-")) {
                        scInterestHeldInaAsset.AddressAL.CountryCode = Strings.Split(sprAOPDetails_Sheet1.Cells[i2, 8].Text, "-", -1, CompareMethod.Binary)[1];
                        if (Operators.CompareString(Strings.Split(sprAOPDetails_Sheet1.Cells[i2, 8].Text, "-", -1, CompareMethod.Binary)[1], "91", false) != 0) {
                            scInterestHeldInaAsset.AddressAL.ZipCode = sprAOPDetails_Sheet1.Cells[i2, 9].Text;
                        }
                        else {
                            scInterestHeldInaAsset.AddressAL.PinCode = Conversions.ToLong(Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[i2, 9].Text)));
                        }
                    }
                    else {
                        scInterestHeldInaAsset.AddressAL.CountryCode = "91";
                        scInterestHeldInaAsset.AddressAL.PinCode = Conversions.ToLong(Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[i2, 9].Text)));
                    }
                    // The PAN of the firm is taken from column 1 without trimming. The investment
                    // amount in column 10 is rounded to a whole number.
                    scInterestHeldInaAsset.PanOfFirm = sprAOPDetails_Sheet1.Cells[i2, 1].Text;
                    scInterestHeldInaAsset.AssesseInvestment = Conversions.ToLong(Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[i2, 10].Value)));
                    ITR3.ScheduleAL.InterestHeldInaAsset.Add(scInterestHeldInaAsset);
                }
            }
            // The liability is read from the same txtScheduleAL box whose non-zero value can, by
            // itself, make this block run.
            ITR3.ScheduleAL.LiabilityInRelatAssets = Conversions.ToLong(Math.Round(Conversion.Val(txtScheduleAL.Text)));
        }
    }
}
}
