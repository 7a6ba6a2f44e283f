/*
 * Builds the foreign-income, tax-relief, foreign-asset, spouse-apportionment and
 * assets-and-liabilities sections of the return JSON object from the form's spreadsheet grids,
 * combo boxes and text boxes. One method walks these sections in a fixed order. Each block reads
 * its grid row by row, converts cells with Visual Basic's Val, Math.Round and Conversions helpers,
 * and appends one JSON detail object per row to a list on the passed return object. A section
 * whose grid is empty, or whose Yes/No combo does not read exactly "Yes", is not assigned, so it
 * keeps whatever value the caller's object already held. The foreign-income block writes "1"
 * markers into column 9 of its own grid to track rows it has used, then clears that column before
 * the tax-relief block runs.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;


public partial class frmITR2U_25 : System.Windows.Forms.Form
{

    #region Generate Schedule FSI, TR, FA

    /// <summary>
    /// Fills sections of the passed ITR2 object in place and returns nothing. Apart from the column
    /// 9 markers it writes and then clears in the foreign-income grid, it only reads control state.
    /// Several steps can throw. Conversions.ToLong and Conversions.ToInteger raise
    /// InvalidCastException on empty or non-numeric text. Every grid loop bound is cast to short
    /// under checked, so a grid with more than 32767 non-empty rows raises OverflowException.
    /// </summary>
    private void GenerateScheduleFSITRFA5A(ref BriteRex.API21.ITR2U_25MainJson.ITRJson.ITR2Json ITR2)
    {
        // Running totals for one country, one per amount column 4 to 7. Each sums the unrounded
        // values from the Salary, House Property, Capital Gain and Other Sources rows of that
        // country, and is rounded only when written into TotalCountryWise.
        double sumIFWI = 0;
        double sumTPROI = 0;
        double sumTPRIITIOI = 0;
        double sumTROI = 0;
        // Country name of the row that opened the current group. Every one of the four head
        // searches compares column 0 of each candidate row against it.
        string cName = default;
        // Holds column 9 of the current row. It is empty for rows not yet taken into any country
        // group and "1" for rows already used, and decides whether the row opens a new group.
        string countrySch = default;
        string checkcName = default;
        // Set to 1 when a head search finds its row, so the zero-filled fallback object for that
        // head is built only when nothing matched.
        int flag;
        int i;
        // Row index shared by every grid loop in the method. Because it is a short, each checked
        // loop bound caps a grid at 32767 non-empty rows.
        short j = 0;
        // Sum of column 1 over every non-empty row of the assets grid, used only as one of the
        // triggers for building ScheduleAL.
        double sumExempted = default;
        // Schedule FSI
        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
        {
            // ScheduleFSI is replaced with a new object whenever the grid has rows, so details
            // left from any earlier call are dropped rather than appended to.
            ITR2.ScheduleFSI = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson();
            ITR2.ScheduleFSI.ScheduleFSIDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson>();
            // Rows 0 through NonEmptyRowCount - 1 are visited. The checked cast throws
            // OverflowException if that last index does not fit in a short.
            var loopTo = checked((short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1));
            for (j = 0; j <= loopTo; j = checked((short)(j + 1)))
            {
                // Totals restart on every row, but only rows that pass the test below and open a
                // new country group ever add to them.
                sumIFWI = 0;
                sumTPROI = 0;
                sumTPRIITIOI = 0;
                sumTROI = 0;
                countrySch = sprITR2SchdFSI_Sheet1.Cells[j, 9].Text;
                // A row opens a new country entry only when column 0 has a name and column 9 has
                // no "1" marker, so rows already matched under an earlier row's country are
                // skipped. Passing false to CompareString makes it an ordinal, case-sensitive
                // comparison.
                if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[j, 0].Text, "", false) != 0 & Operators.CompareString(countrySch, "", false) == 0)
                {
                    // One detail object per country group, holding the four income heads and their
                    // country-wise total.
                    var ScheduleFSIDtls = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson();
                    ScheduleFSIDtls.CountryName = sprITR2SchdFSI_Sheet1.Cells[j, 0].Text;
                    cName = sprITR2SchdFSI_Sheet1.Cells[j, 0].Text;
                    ScheduleFSIDtls.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[j, 1].Text;
                    ScheduleFSIDtls.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[j, 2].Text;
                    // Marks the opening row as used even if its head text matches none of the four
                    // labels, so the outer loop never starts a second group from it.
                    sprITR2SchdFSI_Sheet1.Cells[j, 9].Text = "1";
                    flag = 0;
                    // The search for each head starts at the opening row, not at row 0. Rows above
                    // it were either opening rows of their own or were already marked by them.
                    var loopTo1 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i = j; i <= loopTo1; i = checked(i + 1))
                    {
                        checkcName = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                        // Both the country and the head label in column 3 must match exactly. A
                        // label such as "salary" in lower case, or with a trailing space, is not
                        // taken as Salary and leaves this head zero-filled.
                        if ((Operators.CompareString(cName, checkcName, false) == 0) & (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Salary", false) == 0))
                        {
                            flag = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            ScheduleFSIDtls.IncFromSal = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            // Val reads the leading number of the cell value and gives 0 for text
                            // without one. Math.Round then rounds half to even before the cast to
                            // long, so 2.5 becomes 2 and 3.5 becomes 4.
                            ScheduleFSIDtls.IncFromSal.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value));
                            // The total takes the unrounded value. Example: Salary 100.4 and House
                            // Property 200.4 store 100 and 200 under the heads, but 300.8 rounds
                            // to 301 in TotalCountryWise.
                            sumIFWI = sumIFWI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                            ScheduleFSIDtls.IncFromSal.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value));
                            sumTPROI = sumTPROI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                            ScheduleFSIDtls.IncFromSal.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value));
                            sumTPRIITIOI = sumTPRIITIOI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                            ScheduleFSIDtls.IncFromSal.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value));
                            sumTROI = sumTROI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                            // The DTAA relief column is copied as displayed text, with no
                            // conversion or trimming.
                            ScheduleFSIDtls.IncFromSal.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i, 8].Text;
                            // Only the first matching row from the opening row onward is used. A
                            // later row with the same country and head stays unmarked, and when
                            // the outer loop reaches it, it opens a further entry for that
                            // country.
                            break;
                        }
                    }
                    // No row was found for this head. A zero-filled object with empty DTAA text is
                    // attached, so each country entry always carries all four heads.
                    if (flag == 0)
                    {
                        ScheduleFSIDtls.IncFromSal = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        ScheduleFSIDtls.IncFromSal.IncFrmOutsideInd = 0L;
                        ScheduleFSIDtls.IncFromSal.TaxPaidOutsideInd = 0L;
                        ScheduleFSIDtls.IncFromSal.TaxPayableinInd = 0L;
                        ScheduleFSIDtls.IncFromSal.TaxReliefinInd = 0L;
                        ScheduleFSIDtls.IncFromSal.DTAAReliefUs90or90A = "";
                    }
                    // The House Property search repeats the Salary pattern from the same opening
                    // row, with the found flag reset so the previous head's result does not carry
                    // over.
                    flag = 0;
                    var loopTo2 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i = j; i <= loopTo2; i = checked(i + 1))
                    {
                        checkcName = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                        // Matches only the exact label "House Property" in column 3,
                        // case-sensitive.
                        if ((Operators.CompareString(cName, checkcName, false) == 0) & (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "House Property", false) == 0))
                        {
                            flag = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            ScheduleFSIDtls.IncFromHP = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            ScheduleFSIDtls.IncFromHP.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value));
                            sumIFWI = sumIFWI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                            ScheduleFSIDtls.IncFromHP.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value));
                            sumTPROI = sumTPROI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                            ScheduleFSIDtls.IncFromHP.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value));
                            sumTPRIITIOI = sumTPRIITIOI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                            ScheduleFSIDtls.IncFromHP.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value));
                            sumTROI = sumTROI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                            ScheduleFSIDtls.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i, 8].Text;
                            break;
                        }
                    }
                    if (flag == 0)
                    {
                        ScheduleFSIDtls.IncFromHP = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        ScheduleFSIDtls.IncFromHP.IncFrmOutsideInd = 0L;
                        ScheduleFSIDtls.IncFromHP.TaxPaidOutsideInd = 0L;
                        ScheduleFSIDtls.IncFromHP.TaxPayableinInd = 0L;
                        ScheduleFSIDtls.IncFromHP.TaxReliefinInd = 0L;
                        ScheduleFSIDtls.IncFromHP.DTAAReliefUs90or90A = "";
                    }
                    // Capital Gain search on the same pattern. Its amounts feed the same shared
                    // totals as the other heads.
                    flag = 0;
                    var loopTo3 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i = j; i <= loopTo3; i = checked(i + 1))
                    {
                        checkcName = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                        // Matches only the exact label "Capital Gain" in column 3.
                        if ((Operators.CompareString(cName, checkcName, false) == 0) & (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Capital Gain", false) == 0))
                        {
                            flag = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            ScheduleFSIDtls.IncCapGain = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            ScheduleFSIDtls.IncCapGain.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value));
                            sumIFWI = sumIFWI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                            ScheduleFSIDtls.IncCapGain.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value));
                            sumTPROI = sumTPROI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                            ScheduleFSIDtls.IncCapGain.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value));
                            sumTPRIITIOI = sumTPRIITIOI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                            ScheduleFSIDtls.IncCapGain.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value));
                            sumTROI = sumTROI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                            ScheduleFSIDtls.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i, 8].Text;
                            break;
                        }
                    }
                    if (flag == 0)
                    {
                        ScheduleFSIDtls.IncCapGain = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        ScheduleFSIDtls.IncCapGain.IncFrmOutsideInd = 0L;
                        ScheduleFSIDtls.IncCapGain.TaxPaidOutsideInd = 0L;
                        ScheduleFSIDtls.IncCapGain.TaxPayableinInd = 0L;
                        ScheduleFSIDtls.IncCapGain.TaxReliefinInd = 0L;
                        ScheduleFSIDtls.IncCapGain.DTAAReliefUs90or90A = "";
                    }
                    // Other Sources is the last of the four heads. After this search the four
                    // totals cover every head found for the country.
                    flag = 0;
                    var loopTo4 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
                    for (i = j; i <= loopTo4; i = checked(i + 1))
                    {
                        checkcName = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                        // Matches only the exact label "Other Sources" in column 3.
                        if ((Operators.CompareString(cName, checkcName, false) == 0) & (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Other Sources", false) == 0))
                        {
                            flag = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            ScheduleFSIDtls.IncOthSrc = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            ScheduleFSIDtls.IncOthSrc.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value));
                            sumIFWI = sumIFWI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                            ScheduleFSIDtls.IncOthSrc.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value));
                            sumTPROI = sumTPROI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                            ScheduleFSIDtls.IncOthSrc.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value));
                            sumTPRIITIOI = sumTPRIITIOI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                            ScheduleFSIDtls.IncOthSrc.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value));
                            sumTROI = sumTROI + Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                            ScheduleFSIDtls.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i, 8].Text;
                            break;
                        }
                    }
                    if (flag == 0)
                    {
                        ScheduleFSIDtls.IncOthSrc = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        ScheduleFSIDtls.IncOthSrc.IncFrmOutsideInd = 0L;
                        ScheduleFSIDtls.IncOthSrc.TaxPaidOutsideInd = 0L;
                        ScheduleFSIDtls.IncOthSrc.TaxPayableinInd = 0L;
                        ScheduleFSIDtls.IncOthSrc.TaxReliefinInd = 0L;
                        ScheduleFSIDtls.IncOthSrc.DTAAReliefUs90or90A = "";
                    }
                    // Totals over the heads actually found, since zero-filled heads add nothing.
                    // Example: Salary with income 1000 and tax paid 150, plus Other Sources with
                    // 500 and 50, give income 1500 and tax paid 200.
                    ScheduleFSIDtls.TotalCountryWise = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJson();
                    ScheduleFSIDtls.TotalCountryWise.IncFrmOutsideInd = (long)Math.Round(sumIFWI);
                    ScheduleFSIDtls.TotalCountryWise.TaxPaidOutsideInd = (long)Math.Round(sumTPROI);
                    ScheduleFSIDtls.TotalCountryWise.TaxPayableinInd = (long)Math.Round(sumTPRIITIOI);
                    ScheduleFSIDtls.TotalCountryWise.TaxReliefinInd = (long)Math.Round(sumTROI);
                    // Entries are added in the order their opening rows appear in the grid.
                    ITR2.ScheduleFSI.ScheduleFSIDtls.Add(ScheduleFSIDtls);
                }
            }
        }

        // Clears every column 9 marker after the FSI pass, including when ScheduleFSI was not
        // built, so the next call starts with all rows unused. With an empty grid the bound is -1
        // and the loop does not run.
        var loopTo5 = checked((short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1));
        for (j = 0; j <= loopTo5; j = checked((short)(j + 1)))
            sprITR2SchdFSI_Sheet1.Cells[j, 9].Text = "";

        // Schedule TR
        if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
        {
            // ScheduleTR1 is built only when the tax-relief grid has rows. Each row becomes one
            // entry, with no grouping by country and no removal of duplicates.
            ITR2.ScheduleTR1 = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleTR1Json();
            ITR2.ScheduleTR1.ScheduleTR = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson>();
            var loopTo6 = checked((short)(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1));
            for (j = 0; j <= loopTo6; j = checked((short)(j + 1)))
            {
                var ScheduleTR = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson();
                ScheduleTR.CountryName = sprITR2SchdTR_Sheet1.Cells[j, 0].Text;
                ScheduleTR.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[j, 1].Text;
                ScheduleTR.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[j, 2].Text;
                // Tax paid and relief go through Val and half-to-even rounding, so cell text
                // without a leading number becomes 0.
                ScheduleTR.TaxPaidOutsideIndia = (long)Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[j, 3].Value));
                ScheduleTR.TaxReliefOutsideIndia = (long)Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[j, 4].Value));
                // An empty section cell leaves ReliefClaimedUsSection at the new object's default
                // instead of setting it to an empty string.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[j, 5].Text, "", false) != 0)
                {
                    ScheduleTR.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[j, 5].Text;
                }
                ITR2.ScheduleTR1.ScheduleTR.Add(ScheduleTR);
            }
            // The four totals come from the form's text boxes, not from summing the grid rows
            // above. They agree with the rows only if those boxes were filled to match.
            ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia = (long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text));
            ITR2.ScheduleTR1.TotalTaxReliefOutsideIndia = (long)Math.Round(Conversion.Val(txtTxReliefUS90A.Text));
            ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text));
            ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text));
            // Exact, case-sensitive match on the combo text decides the foreign-tax flag and
            // whether the refund details are filled.
            if (Operators.CompareString(cboTR.Text, "Yes", false) == 0)
            {
                ITR2.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                // Unlike Val, Conversions.ToLong raises InvalidCastException for an empty or
                // non-numeric text box, so a "Yes" answer needs a number in the refund box.
                ITR2.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
                // The relief assessment year is copied as text, without validation.
                ITR2.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
            }
            else if (Operators.CompareString(cboTR.Text, "No", false) == 0)
            {
                // For "No" only the flag is set, and the refund fields stay unset. Any other combo
                // text, including empty, leaves the flag unset as well.
                ITR2.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
            }
        }

        // Schedule FA is created when any one of the ten foreign-asset grids has rows. Within it,
        // most sub-lists are built only when their own grid has rows.
        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
        {
            ITR2.ScheduleFA = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson();
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
            {
                // Foreign bank accounts: one entry per row, with bank name and address trimmed and
                // the other text columns copied as displayed.
                ITR2.ScheduleFA.DetailsForiegnBank = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson>();
                var loopTo7 = checked((short)(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1));
                for (j = 0; j <= loopTo7; j = checked((short)(j + 1)))
                {
                    var DetailsForiegnBank = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson();
                    DetailsForiegnBank.CountryName = sprSchITR2FAA_Sheet1.Cells[j, 0].Text;
                    DetailsForiegnBank.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[j, 1].Text;
                    DetailsForiegnBank.Bankname = sprSchITR2FAA_Sheet1.Cells[j, 2].Text.Trim();
                    DetailsForiegnBank.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[j, 3].Text.Trim();
                    DetailsForiegnBank.ZipCode = sprSchITR2FAA_Sheet1.Cells[j, 4].Text;
                    DetailsForiegnBank.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[j, 5].Text;
                    // Owner status is taken from the cell's raw value converted to string, not
                    // from its displayed text.
                    DetailsForiegnBank.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[j, 6].Value);
                    // IsDate and ToDate parse under the current culture's date rules. Text they
                    // cannot parse gives an empty date string instead of an exception, and parsed
                    // dates are written as year, month and day joined by dashes.
                    if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[j, 7].Text))
                    {
                        DetailsForiegnBank.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[j, 7].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DetailsForiegnBank.AccOpenDate = "";
                    }
                    // Peak balance, closing balance and interest go through Val and half-to-even
                    // rounding.
                    DetailsForiegnBank.PeakBalanceDuringYear = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[j, 8].Value));
                    DetailsForiegnBank.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[j, 9].Value));
                    DetailsForiegnBank.IntrstAccured = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[j, 10].Value));
                    ITR2.ScheduleFA.DetailsForiegnBank.Add(DetailsForiegnBank);
                }
            }
            // This list is created even when the custodial-account grid is empty. The bound is
            // then -1, the loop does not run, and an empty list is sent whenever the FA block
            // runs.
            ITR2.ScheduleFA.DtlsForeignCustodialAcc = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson>();
            var loopTo8 = checked((short)(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1));
            for (j = 0; j <= loopTo8; j = checked((short)(j + 1)))
            {
                var DtlsForeignCustodialAcc = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson();
                DtlsForeignCustodialAcc.CountryName = sprSchITR2FA2_Sheet1.Cells[j, 0].Text;
                DtlsForeignCustodialAcc.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[j, 1].Text;
                DtlsForeignCustodialAcc.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[j, 2].Text.Trim();
                DtlsForeignCustodialAcc.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[j, 3].Text.Trim();
                DtlsForeignCustodialAcc.ZipCode = sprSchITR2FA2_Sheet1.Cells[j, 4].Text;
                DtlsForeignCustodialAcc.AccountNumber = sprSchITR2FA2_Sheet1.Cells[j, 5].Text;
                // Status and, below, nature of amount are taken from raw cell values rather than
                // displayed text.
                DtlsForeignCustodialAcc.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[j, 6].Value);
                if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[j, 7].Text))
                {
                    DtlsForeignCustodialAcc.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[j, 7].Text).ToString("yyyy-MM-dd");
                }
                else
                {
                    DtlsForeignCustodialAcc.AccOpenDate = "";
                }
                DtlsForeignCustodialAcc.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[j, 8].Value));
                DtlsForeignCustodialAcc.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[j, 9].Value));
                DtlsForeignCustodialAcc.GrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[j, 10].Value));
                DtlsForeignCustodialAcc.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[j, 11].Value);
                ITR2.ScheduleFA.DtlsForeignCustodialAcc.Add(DtlsForeignCustodialAcc);
            }
            // Equity and debt interests. Testing the count for nonzero has the same effect as
            // testing it for greater than zero, since a row count is never negative.
            if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
            {
                ITR2.ScheduleFA.DtlsForeignEquityDebtInterest = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
                var loopTo9 = checked((short)(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1));
                for (j = 0; j <= loopTo9; j = checked((short)(j + 1)))
                {
                    var DtlsForeignEquityDebtInterest = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
                    DtlsForeignEquityDebtInterest.CountryName = sprSchITR2FA3_Sheet1.Cells[j, 0].Text;
                    DtlsForeignEquityDebtInterest.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[j, 1].Text;
                    DtlsForeignEquityDebtInterest.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[j, 2].Text.Trim();
                    DtlsForeignEquityDebtInterest.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[j, 3].Text.Trim();
                    DtlsForeignEquityDebtInterest.ZipCode = sprSchITR2FA3_Sheet1.Cells[j, 4].Text;
                    DtlsForeignEquityDebtInterest.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[j, 5].Text;
                    if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[j, 6].Text))
                    {
                        // The acquisition date in column 6 follows the same parse-or-empty rule as
                        // the account dates.
                        DtlsForeignEquityDebtInterest.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[j, 6].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DtlsForeignEquityDebtInterest.InterestAcquiringDate = "";
                    }
                    // Columns 7 to 11 hold initial value, peak, closing balance, gross amount
                    // credited and gross proceeds, each rounded half to even.
                    DtlsForeignEquityDebtInterest.InitialValOfInvstmnt = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[j, 7].Value));
                    DtlsForeignEquityDebtInterest.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[j, 8].Value));
                    DtlsForeignEquityDebtInterest.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[j, 9].Value));
                    DtlsForeignEquityDebtInterest.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[j, 10].Value));
                    DtlsForeignEquityDebtInterest.TotGrossProceeds = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[j, 11].Value));
                    ITR2.ScheduleFA.DtlsForeignEquityDebtInterest.Add(DtlsForeignEquityDebtInterest);
                }
            }
            // Cash-value insurance: the contract date is in column 5, followed by two amounts.
            if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleFA.DtlsForeignCashValueInsurance = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
                var loopTo10 = checked((short)(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1));
                for (j = 0; j <= loopTo10; j = checked((short)(j + 1)))
                {
                    var DtlsForeignCashValueInsurance = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
                    DtlsForeignCashValueInsurance.CountryName = sprSchITR2FA4_Sheet1.Cells[j, 0].Text;
                    DtlsForeignCashValueInsurance.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[j, 1].Text;
                    DtlsForeignCashValueInsurance.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[j, 2].Text.Trim();
                    DtlsForeignCashValueInsurance.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[j, 3].Text.Trim();
                    DtlsForeignCashValueInsurance.ZipCode = sprSchITR2FA4_Sheet1.Cells[j, 4].Text;
                    if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[j, 5].Text))
                    {
                        DtlsForeignCashValueInsurance.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DtlsForeignCashValueInsurance.ContractDate = "";
                    }
                    DtlsForeignCashValueInsurance.CashValOrSurrenderVal = (long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[j, 6].Value));
                    DtlsForeignCashValueInsurance.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[j, 7].Value));
                    ITR2.ScheduleFA.DtlsForeignCashValueInsurance.Add(DtlsForeignCashValueInsurance);
                }
            }
            // Financial interests: the zip code is read from column 13, after all the other
            // columns, not next to the country.
            if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
            {
                ITR2.ScheduleFA.DetailsFinancialInterest = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson>();
                var loopTo11 = checked((short)(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1));
                for (j = 0; j <= loopTo11; j = checked((short)(j + 1)))
                {
                    var DetailsFinancialInterest = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson();
                    DetailsFinancialInterest.CountryName = sprITR2SchFAB_Sheet1.Cells[j, 0].Text;
                    DetailsFinancialInterest.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[j, 1].Text;
                    DetailsFinancialInterest.ZipCode = sprITR2SchFAB_Sheet1.Cells[j, 13].Text;
                    // Nature of entity is assigned only when its cell has text, otherwise it keeps
                    // the object's default. Nature of interest below falls back to an empty string
                    // instead.
                    if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[j, 2].Text, "", false) != 0)
                    {
                        DetailsFinancialInterest.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[j, 2].Text.Trim();
                    }
                    DetailsFinancialInterest.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[j, 3].Text;
                    DetailsFinancialInterest.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[j, 4].Text;
                    if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[j, 5].Text, "", false) != 0)
                    {
                        DetailsFinancialInterest.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[j, 5].Value);
                    }
                    else
                    {
                        DetailsFinancialInterest.NatureOfInt = "";
                    }
                    if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[j, 6].Text))
                    {
                        DetailsFinancialInterest.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[j, 6].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DetailsFinancialInterest.DateHeld = "";
                    }
                    // Amounts in this and the following sections turn Val's double into text and
                    // parse it back with Conversions.ToLong, instead of calling Math.Round.
                    DetailsFinancialInterest.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[j, 7].Value)));
                    DetailsFinancialInterest.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[j, 8].Value)));
                    DetailsFinancialInterest.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[j, 9].Text);
                    DetailsFinancialInterest.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[j, 10].Value)));
                    if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[j, 11].Text, "", false) != 0)
                    {
                        DetailsFinancialInterest.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[j, 11].Value);
                    }
                    else
                    {
                        DetailsFinancialInterest.IncTaxSch = "";
                    }
                    // The scheme number is trimmed twice. The second Trim has no further effect.
                    DetailsFinancialInterest.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[j, 12].Text.Trim());
                    ITR2.ScheduleFA.DetailsFinancialInterest.Add(DetailsFinancialInterest);
                }
            }
            // Immovable property: the zip code is in column 11. The address is set only when its
            // cell has text.
            if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
            {
                ITR2.ScheduleFA.DetailsImmovableProperty = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson>();
                var loopTo12 = checked((short)(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1));
                for (j = 0; j <= loopTo12; j = checked((short)(j + 1)))
                {
                    var DetailsImmovableProperty = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson();
                    DetailsImmovableProperty.CountryName = sprITR2SchFAC_Sheet1.Cells[j, 0].Text;
                    DetailsImmovableProperty.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[j, 1].Text;
                    DetailsImmovableProperty.ZipCode = sprITR2SchFAC_Sheet1.Cells[j, 11].Text;
                    if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[j, 2].Text, "", false) != 0)
                    {
                        DetailsImmovableProperty.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[j, 2].Text;
                    }
                    if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[j, 3].Text, "", false) != 0)
                    {
                        // Ownership takes the raw cell value when the displayed text is non-empty,
                        // and an empty string otherwise.
                        DetailsImmovableProperty.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[j, 3].Value);
                    }
                    else
                    {
                        DetailsImmovableProperty.Ownership = "";
                    }
                    if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[j, 4].Text))
                    {
                        DetailsImmovableProperty.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[j, 4].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DetailsImmovableProperty.DateOfAcq = "";
                    }
                    DetailsImmovableProperty.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[j, 5].Value)));
                    DetailsImmovableProperty.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[j, 6].Value)));
                    DetailsImmovableProperty.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[j, 7].Text);
                    DetailsImmovableProperty.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[j, 8].Value)));
                    if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[j, 9].Text, "", false) != 0)
                    {
                        DetailsImmovableProperty.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[j, 9].Value);
                    }
                    else
                    {
                        DetailsImmovableProperty.IncTaxSch = "";
                    }
                    DetailsImmovableProperty.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[j, 10].Text);
                    ITR2.ScheduleFA.DetailsImmovableProperty.Add(DetailsImmovableProperty);
                }
            }
            // Other assets: the zip code is in column 11. The country code is trimmed but the
            // country name and nature of asset are not.
            if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
            {
                ITR2.ScheduleFA.DetailsOthAssets = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson>();
                var loopTo13 = checked((short)(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1));
                for (j = 0; j <= loopTo13; j = checked((short)(j + 1)))
                {
                    var DetailsOthAssets = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson();
                    DetailsOthAssets.CountryName = sprITR2SchFAD_Sheet1.Cells[j, 0].Text;
                    DetailsOthAssets.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[j, 1].Text);
                    DetailsOthAssets.ZipCode = sprITR2SchFAD_Sheet1.Cells[j, 11].Text;
                    DetailsOthAssets.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[j, 2].Text;
                    if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[j, 3].Text, "", false) != 0)
                    {
                        DetailsOthAssets.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[j, 3].Value);
                    }
                    else
                    {
                        DetailsOthAssets.Ownership = "";
                    }
                    if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[j, 4].Text))
                    {
                        DetailsOthAssets.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[j, 4].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DetailsOthAssets.DateOfAcq = "";
                    }
                    DetailsOthAssets.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[j, 5].Value)));
                    DetailsOthAssets.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[j, 6].Value)));
                    DetailsOthAssets.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[j, 7].Text);
                    DetailsOthAssets.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[j, 8].Value)));
                    if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[j, 9].Text, "", false) != 0)
                    {
                        DetailsOthAssets.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[j, 9].Value);
                    }
                    else
                    {
                        DetailsOthAssets.IncTaxSch = "";
                    }
                    DetailsOthAssets.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[j, 10].Text);
                    ITR2.ScheduleFA.DetailsOthAssets.Add(DetailsOthAssets);
                }
            }
            // Accounts with signing authority: the institution comes first, in columns 0 and 1,
            // while country name, code and zip sit at the end, in columns 10 to 12.
            if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
            {
                ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
                var loopTo14 = checked((short)(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1));
                for (j = 0; j <= loopTo14; j = checked((short)(j + 1)))
                {
                    var DetailsOfAccntsHvngSigningAuth = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
                    DetailsOfAccntsHvngSigningAuth.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[j, 0].Text);
                    DetailsOfAccntsHvngSigningAuth.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[j, 1].Text);
                    DetailsOfAccntsHvngSigningAuth.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[j, 10].Text);
                    DetailsOfAccntsHvngSigningAuth.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[j, 11].Text);
                    DetailsOfAccntsHvngSigningAuth.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[j, 12].Text);
                    DetailsOfAccntsHvngSigningAuth.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[j, 2].Text);
                    DetailsOfAccntsHvngSigningAuth.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[j, 3].Text);
                    DetailsOfAccntsHvngSigningAuth.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[j, 4].Value)));
                    // An empty flag cell defaults to "N". Otherwise the raw cell value is sent as
                    // text.
                    if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[j, 5].Text, "", false) != 0)
                    {
                        DetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[j, 5].Value);
                    }
                    else
                    {
                        DetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag = "N";
                    }
                    DetailsOfAccntsHvngSigningAuth.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[j, 6].Value)));
                    DetailsOfAccntsHvngSigningAuth.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[j, 7].Value)));
                    if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[j, 8].Text, "", false) != 0)
                    {
                        DetailsOfAccntsHvngSigningAuth.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[j, 8].Value);
                    }
                    else
                    {
                        DetailsOfAccntsHvngSigningAuth.IncOfferedSch = "";
                    }
                    DetailsOfAccntsHvngSigningAuth.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[j, 9].Text);
                    ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(DetailsOfAccntsHvngSigningAuth);
                }
            }
            // Trusts use seventeen columns, with the zip code in column 16 and names and addresses
            // of trust, trustees, settlor and beneficiaries in columns 2 to 9.
            if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
            {
                ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
                var loopTo15 = checked((short)(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1));
                for (j = 0; j <= loopTo15; j = checked((short)(j + 1)))
                {
                    var DetailsOfTrustOutIndiaTrustee = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
                    DetailsOfTrustOutIndiaTrustee.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 0].Text);
                    DetailsOfTrustOutIndiaTrustee.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 1].Text);
                    DetailsOfTrustOutIndiaTrustee.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 16].Text);
                    DetailsOfTrustOutIndiaTrustee.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 2].Text);
                    DetailsOfTrustOutIndiaTrustee.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 3].Text);
                    DetailsOfTrustOutIndiaTrustee.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 4].Text);
                    DetailsOfTrustOutIndiaTrustee.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 5].Text);
                    DetailsOfTrustOutIndiaTrustee.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 6].Text);
                    DetailsOfTrustOutIndiaTrustee.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 7].Text);
                    DetailsOfTrustOutIndiaTrustee.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 8].Text);
                    DetailsOfTrustOutIndiaTrustee.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 9].Text);
                    if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[j, 10].Text))
                    {
                        DetailsOfTrustOutIndiaTrustee.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[j, 10].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DetailsOfTrustOutIndiaTrustee.DateHeld = "";
                    }
                    // An empty taxability flag defaults to "N", as for signing-authority accounts.
                    if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[j, 11].Text, "", false) != 0)
                    {
                        DetailsOfTrustOutIndiaTrustee.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[j, 11].Value);
                    }
                    else
                    {
                        DetailsOfTrustOutIndiaTrustee.IncDrvTaxFlag = "N";
                    }
                    DetailsOfTrustOutIndiaTrustee.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[j, 12].Value)));
                    DetailsOfTrustOutIndiaTrustee.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[j, 13].Value)));
                    if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[j, 14].Text, "", false) != 0)
                    {
                        DetailsOfTrustOutIndiaTrustee.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[j, 14].Value);
                    }
                    else
                    {
                        DetailsOfTrustOutIndiaTrustee.IncOfferedSch = "";
                    }
                    DetailsOfTrustOutIndiaTrustee.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[j, 15].Text);
                    ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(DetailsOfTrustOutIndiaTrustee);
                }
            }
            // Like the custodial list, this list is assigned whenever the FA block runs, and is
            // empty if its own grid has no rows.
            ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
            var loopTo16 = checked((short)(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1));
            for (j = 0; j <= loopTo16; j = checked((short)(j + 1)))
            {
                var DetailsOfOthSourcesIncOutsideIndia = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
                DetailsOfOthSourcesIncOutsideIndia.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[j, 0].Text);
                DetailsOfOthSourcesIncOutsideIndia.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[j, 1].Text);
                DetailsOfOthSourcesIncOutsideIndia.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[j, 10].Text);
                DetailsOfOthSourcesIncOutsideIndia.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[j, 2].Text);
                DetailsOfOthSourcesIncOutsideIndia.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[j, 3].Text);
                // Income derived uses the text round-trip through Conversions.ToLong, while the
                // offered amount further down uses Math.Round.
                DetailsOfOthSourcesIncOutsideIndia.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[j, 4].Value)));
                DetailsOfOthSourcesIncOutsideIndia.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[j, 5].Text);
                if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[j, 6].Text, "", false) != 0)
                {
                    // An empty taxability flag defaults to "N".
                    DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[j, 6].Value);
                }
                else
                {
                    DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag = "N";
                }
                DetailsOfOthSourcesIncOutsideIndia.IncOfferedAmt = (long)Math.Round(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[j, 7].Value));
                if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[j, 8].Text, "", false) != 0)
                {
                    DetailsOfOthSourcesIncOutsideIndia.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[j, 8].Value);
                }
                else
                {
                    DetailsOfOthSourcesIncOutsideIndia.IncOfferedSch = "";
                }
                DetailsOfOthSourcesIncOutsideIndia.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[j, 9].Text);
                ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(DetailsOfOthSourcesIncOutsideIndia);
            }
        }

        // Schedule 5A

        if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0)
        {
            // Schedule 5A is built only when the combo reads exactly "Yes". It reads fixed cell
            // positions rather than looping over rows.
            ITR2.Schedule5A2014 = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule5A2014Json();
            // Spouse name is at row 0, column 2. PAN is at row 1, column 2 and Aadhaar at row 1,
            // column 4, both copied as displayed text.
            ITR2.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
            ITR2.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
            ITR2.Schedule5A2014.AadhaarOfSpouse = (sprITR2Sch5A_Sheet1.Cells[1, 4].Text);
            // Rows 3, 4 and 5 hold house property, capital gain and other sources. Columns 2 to 5
            // hold income received, spouse's share, TDS deducted and spouse's share of TDS.
            ITR2.Schedule5A2014.HPHeadIncome = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 2].Value));
            ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 3].Value));
            ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 4].Value));
            ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 5].Value));
            ITR2.Schedule5A2014.CapGainHeadIncome = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 2].Value));
            ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 3].Value));
            ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 4].Value));
            ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 5].Value));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 2].Value));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 3].Value));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 4].Value));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 5].Value));
            // The total row 6 is read from the grid as shown and is not recomputed from rows 3 to
            // 5.
            ITR2.Schedule5A2014.TotalHeadIncome = new BriteRex.API21.ITR2U_25MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 2].Value));
            ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 3].Value));
            ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 4].Value));
            ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 5].Value));
        }

        // Schedule AL
        var loopTo17 = checked((short)(sprSchAL17_Sheet1.NonEmptyRowCount - 1));
        // Adds column 1 of every non-empty row, including rows 0 and 4, which are not copied into
        // any MovableAsset field below.
        for (j = 0; j <= loopTo17; j = checked((short)(j + 1)))
            sumExempted = sumExempted + Conversion.Val(sprSchAL17_Sheet1.Cells[j, 1].Value);
        // Schedule AL is built when balance total income exceeds 5000000, the liability box is
        // non-zero, the column-1 sum is non-zero, or any immovable-asset row exists. Values that
        // cancel to zero in the sum do not trigger it on their own.
        if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000d | Conversion.Val(txtScheduleAL.Text) != 0d | sumExempted != 0d | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
        {
            ITR2.ScheduleAL = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleALJson();
            // Inside this block the immovable list is always created, and it stays empty when the
            // immovable grid has no rows.
            ITR2.ScheduleAL.ImmovableDetails = new System.Collections.Generic.List<BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson>();
            var loopTo18 = checked((short)(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1));
            for (j = 0; j <= loopTo18; j = checked((short)(j + 1)))
            {
                var ImmovableDetails = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson();
                ImmovableDetails.Description = sprImmovableAsset_Sheet1.Cells[j, 0].Text.Trim();
                ImmovableDetails.AddressAL = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson.AddressALJson();
                ImmovableDetails.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[j, 1].Text;
                ImmovableDetails.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[j, 2].Text;
                ImmovableDetails.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[j, 3].Text;
                ImmovableDetails.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[j, 4].Text;
                ImmovableDetails.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[j, 5].Text;
                // The state text from column 6 is passed through TPITRMod1.EncodeState, and
                // whatever it returns is stored as StateCode.
                ImmovableDetails.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[j, 6].Text);
                // With a dash in the country cell, CountryCode is the trimmed piece after the
                // first dash. For example, "Name-44" gives "44"; with further dashes, only the
                // piece between the first and second dash is used.
                if (sprImmovableAsset_Sheet1.Cells[j, 7].Text.Contains("-"))
                {
                    ImmovableDetails.AddressAL.CountryCode = Strings.Trim(Strings.Split(sprImmovableAsset_Sheet1.Cells[j, 7].Text, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
                    // The comparison uses that piece untrimmed. Only an exact "91" sends column 8
                    // to PinCode as an integer; any other piece, including " 91" with a space,
                    // stores it as text in ZipCode.
                    if (Operators.CompareString(Strings.Split(sprImmovableAsset_Sheet1.Cells[j, 7].Text, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1], "91", false) != 0)
                    {
                        ImmovableDetails.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[j, 8].Text;
                    }
                    else
                    {
                        // Conversions.ToInteger raises InvalidCastException when the pin text is
                        // empty or non-numeric.
                        ImmovableDetails.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[j, 8].Text);
                    }
                }
                else
                {
                    // With no dash, the country code is sent empty and column 8 is always parsed
                    // as an integer PinCode.
                    ImmovableDetails.AddressAL.CountryCode = "";
                    ImmovableDetails.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[j, 8].Text);
                }
                // Amount is parsed from the displayed text with Conversions.ToLong, so an empty
                // amount cell raises InvalidCastException, unlike the Val-based columns.
                ImmovableDetails.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[j, 9].Text);
                ITR2.ScheduleAL.ImmovableDetails.Add(ImmovableDetails);
            }
            ITR2.ScheduleAL.MovableAsset = new BriteRex.API21.ITR2U_25MainJson.ITRJson.ScheduleALJson.MovableAssetJson();
            // Movable assets come from fixed rows of column 1: rows 5 to 9 for deposits, shares,
            // insurance, loans and cash, and rows 1 to 3 for jewellery, art and vehicles.
            ITR2.ScheduleAL.MovableAsset.DepositsInBank = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[5, 1].Value));
            ITR2.ScheduleAL.MovableAsset.SharesAndSecurities = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[6, 1].Value));
            ITR2.ScheduleAL.MovableAsset.InsurancePolicies = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[7, 1].Value));
            ITR2.ScheduleAL.MovableAsset.LoansAndAdvancesGiven = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[8, 1].Value));
            ITR2.ScheduleAL.MovableAsset.CashInHand = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[9, 1].Value));
            ITR2.ScheduleAL.MovableAsset.JewelleryBullionEtc = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[1, 1].Value));
            ITR2.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[2, 1].Value));
            ITR2.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[3, 1].Value));
            // Liability comes from the text box through Val and half-to-even rounding, so a
            // non-numeric box gives 0.
            ITR2.ScheduleAL.LiabilityInRelatAssets = (long)Math.Round(Conversion.Val(txtScheduleAL.Text));
        }
    }

    #endregion
}
