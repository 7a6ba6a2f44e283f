/*
 * Builds the foreign-income, tax-relief, foreign-asset, section 5A and asset-liability parts of an
 * ITR2 JSON object from grid sheets, combo boxes and text boxes on this form. The foreign-income
 * pass groups rows by country. It uses column 9 of its sheet as a scratch "consumed" marker and
 * clears that column again before moving on. The other schedules are each read straight from their
 * own sheets or boxes, row by row or from fixed cells. A schedule object is created only when its
 * sheets have rows or its flag or threshold is met. Money amounts are parsed leniently and rounded
 * to whole numbers before they are stored.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;

namespace ElveTra;

partial class frmITR2_24
{
    /// <summary>
    /// Fills ITR2.ScheduleFSI, ScheduleTR1, ScheduleFA, Schedule5A2014 and ScheduleAL in order.
    /// Each schedule is assigned only when its condition holds, so a schedule whose condition fails
    /// keeps whatever value the caller's object already had. It writes to the FSI sheet's column 9
    /// while running and blanks that column before the TR part starts.
    /// </summary>
    private void GenerateScheduleFSITRFA5A(ref BriteRex.API21.ITR2_24MainJson.ITRJson.ITR2Json ITR2)
    {
        // These four per-country accumulators are reset at the start of every outer FSI row. They
        // sum the unrounded cell values of the matched heads and feed TotalCountryWise.
        double TotInc;
        double TotTxPaid;
        double TotIncDTAA;
        double TotTxRelief;
        // TotAL is the only accumulator that is not reset inside a loop. It starts at zero and
        // collects column 1 of the AL sheet near the end of the method, where it decides whether
        // ScheduleAL is built.
        double TotAL = 0d;
        string cntry;
        string cntry1;
        // Holds the text of the current FSI row's marker cell in column 9. An empty string means
        // the row has not yet been taken into any country entry.
        object i;
        // Found flag for each head search: 0 before the scan and 1 once a matching row has been
        // copied. When it is still 0 after a scan, a zero-filled head is written.
        int j;
        int N;
        // The row loops use a short counter with bounds produced by Conversions.ToShort. A sheet
        // with more than 32767 non-empty rows would make that conversion throw an
        // OverflowException before any row is read.
        short i1;
        int i2;
        // 23-Mar-2016 Schedule FSI & TR
        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
        {
            // The FSI object and its list are created only when the sheet has at least one
            // non-empty row. With zero rows the whole grouping block is skipped.
            ITR2.ScheduleFSI = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson();
            ITR2.ScheduleFSI.ScheduleFSIDtls = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson>();
            // The bound is taken once from NonEmptyRowCount before looping. For example, 5
            // non-empty rows give i1 values 0 through 4.
            var loopTo = Conversions.ToShort(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
            for (i1 = 0; i1 <= loopTo; i1 = Conversions.ToShort(i1 + 1))
            {
                // The totals are cleared for every row, including rows that the check below skips.
                // Only a row that starts a new country entry actually uses them.
                TotInc = 0d;
                TotTxPaid = 0d;
                TotIncDTAA = 0d;
                TotTxRelief = 0d;
                // Reading the marker first lets rows already pulled into an earlier country's
                // entry be recognised and skipped.
                i = sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text;
                // A row starts a new entry only if it has a country name in column 0 and an empty
                // marker. Both comparisons use a binary (case-sensitive) compare, and the
                // non-short-circuit & evaluates both sides.
                if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text, "", false) != 0 & Operators.CompareString(Conversions.ToString(i), "", false) == 0)
                {
                    // A new entry is built for the country of the current row. Its name, code and
                    // tax identification number come from columns 0 to 2 of this starting row
                    // only.
                    BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson();
                    obj.CountryName = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                    // cntry is the grouping key. Other rows join this entry only when their column
                    // 0 text is exactly equal, including letter case and spacing.
                    cntry = sprITR2SchdFSI_Sheet1.Cells[i1, 0].Text;
                    obj.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[i1, 1].Text;
                    obj.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[i1, 2].Text;
                    // The starting row is marked before the head searches. So even when its column
                    // 3 text matches none of the four heads, it is not picked up again as a new
                    // entry later.
                    sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "1";
                    j = 0;
                    N = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
                    // The scan runs from the starting row down to the last row. Earlier rows with
                    // the same country do not need scanning, because the first such row would
                    // itself have started the entry.
                    for (i2 = Conversions.ToShort(i1); i2 <= N; i2 = checked(i2 + 1))
                    {
                        cntry1 = sprITR2SchdFSI_Sheet1.Cells[i2, 0].Text;
                        // A row matches when it has the same country and the head text exactly
                        // "Salary". The loop stops at the first match. A second Salary row for the
                        // same country stays unmarked and later starts another entry with the same
                        // country name.
                        if (Operators.CompareString(cntry, cntry1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i2, 3].Text, "Salary", false) == 0)
                        {
                            j = 1;
                            // Marking the matched row keeps it from starting its own entry when
                            // the outer loop reaches it.
                            sprITR2SchdFSI_Sheet1.Cells[i2, 9].Text = "1";
                            obj.IncFromSal = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            // Conversion.Val reads the leading numeric part of the cell, and
                            // Math.Round uses banker's rounding. For example, "2500.5" becomes
                            // 2500.5 and then 2500, "2501.5" becomes 2502, and a blank or
                            // non-numeric cell becomes 0.
                            obj.IncFromSal.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 4].Value));
                            // The unrounded value is added to the total, so the country total is
                            // rounded once at the end instead of summing values that were already
                            // rounded.
                            TotInc += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 4].Value);
                            obj.IncFromSal.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 5].Value));
                            TotTxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 5].Value);
                            obj.IncFromSal.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 6].Value));
                            TotIncDTAA += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 6].Value);
                            obj.IncFromSal.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 7].Value));
                            TotTxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 7].Value);
                            // The relief-section text in column 8 is copied as shown, with no
                            // trimming or check.
                            obj.IncFromSal.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i2, 8].Text;
                            break;
                        }
                    }

                    // With no Salary row for this country, a head with all amounts zero and an
                    // empty section is stored instead of leaving IncFromSal unset. Every entry
                    // therefore carries all four heads.
                    if (j == 0)
                    {
                        obj.IncFromSal = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        obj.IncFromSal.IncFrmOutsideInd = Conversions.ToInteger(0);
                        obj.IncFromSal.TaxPaidOutsideInd = Conversions.ToInteger(0);
                        obj.IncFromSal.TaxPayableinInd = Conversions.ToInteger(0);
                        obj.IncFromSal.TaxReliefinInd = Conversions.ToInteger(0);
                        obj.IncFromSal.DTAAReliefUs90or90A = "";
                    }

                    // The same search is repeated for the "House Property" head. j and N are
                    // reset, and the scan again starts at the entry's first row, so the order of
                    // heads in the sheet does not matter.
                    j = 0;
                    N = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
                    for (i2 = Conversions.ToShort(i1); i2 <= N; i2 = checked(i2 + 1))
                    {
                        cntry1 = sprITR2SchdFSI_Sheet1.Cells[i2, 0].Text;
                        // Same exact, case-sensitive matching as the Salary search, now on the
                        // text "House Property". Only the first matching row from i1 downward is
                        // used.
                        if (Operators.CompareString(cntry, cntry1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i2, 3].Text, "House Property", false) == 0)
                        {
                            j = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i2, 9].Text = "1";
                            obj.IncFromHP = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            obj.IncFromHP.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 4].Value));
                            TotInc += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 4].Value);
                            obj.IncFromHP.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 5].Value));
                            TotTxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 5].Value);
                            obj.IncFromHP.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 6].Value));
                            TotIncDTAA += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 6].Value);
                            obj.IncFromHP.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 7].Value));
                            TotTxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 7].Value);
                            obj.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i2, 8].Text;
                            break;
                        }
                    }

                    // Zero-filled house-property head when no matching row was found for this
                    // country.
                    if (j == 0)
                    {
                        obj.IncFromHP = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        obj.IncFromHP.IncFrmOutsideInd = Conversions.ToInteger(0);
                        obj.IncFromHP.TaxPaidOutsideInd = Conversions.ToInteger(0);
                        obj.IncFromHP.TaxPayableinInd = Conversions.ToInteger(0);
                        obj.IncFromHP.TaxReliefinInd = Conversions.ToInteger(0);
                        obj.IncFromHP.DTAAReliefUs90or90A = "";
                    }

                    // Third search, for rows whose head text is exactly "Capital Gain". It has the
                    // same first-match, mark and accumulate behaviour.
                    j = 0;
                    N = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
                    for (i2 = Conversions.ToShort(i1); i2 <= N; i2 = checked(i2 + 1))
                    {
                        cntry1 = sprITR2SchdFSI_Sheet1.Cells[i2, 0].Text;
                        if (Operators.CompareString(cntry, cntry1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i2, 3].Text, "Capital Gain", false) == 0)
                        {
                            j = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i2, 9].Text = "1";
                            obj.IncCapGain = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            obj.IncCapGain.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 4].Value));
                            TotInc += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 4].Value);
                            obj.IncCapGain.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 5].Value));
                            TotTxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 5].Value);
                            obj.IncCapGain.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 6].Value));
                            TotIncDTAA += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 6].Value);
                            obj.IncCapGain.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 7].Value));
                            TotTxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 7].Value);
                            obj.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i2, 8].Text;
                            break;
                        }
                    }

                    // Zero-filled capital-gain head when no matching row was found.
                    if (j == 0)
                    {
                        obj.IncCapGain = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        obj.IncCapGain.IncFrmOutsideInd = Conversions.ToInteger(0);
                        obj.IncCapGain.TaxPaidOutsideInd = Conversions.ToInteger(0);
                        obj.IncCapGain.TaxPayableinInd = Conversions.ToInteger(0);
                        obj.IncCapGain.TaxReliefinInd = Conversions.ToInteger(0);
                        obj.IncCapGain.DTAAReliefUs90or90A = "";
                    }

                    // Fourth and last search, for rows whose head text is exactly "Other Sources".
                    j = 0;
                    N = sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1;
                    for (i2 = Conversions.ToShort(i1); i2 <= N; i2 = checked(i2 + 1))
                    {
                        cntry1 = sprITR2SchdFSI_Sheet1.Cells[i2, 0].Text;
                        if (Operators.CompareString(cntry, cntry1, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i2, 3].Text, "Other Sources", false) == 0)
                        {
                            j = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i2, 9].Text = "1";
                            obj.IncOthSrc = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            obj.IncOthSrc.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 4].Value));
                            TotInc += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 4].Value);
                            obj.IncOthSrc.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 5].Value));
                            TotTxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 5].Value);
                            obj.IncOthSrc.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 6].Value));
                            TotIncDTAA += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 6].Value);
                            obj.IncOthSrc.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 7].Value));
                            TotTxRelief += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i2, 7].Value);
                            obj.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i2, 8].Text;
                            break;
                        }
                    }

                    // Zero-filled other-sources head. The 0L literals give the same zero values as
                    // the converted zeros used for the other heads.
                    if (j == 0)
                    {
                        obj.IncOthSrc = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        obj.IncOthSrc.IncFrmOutsideInd = 0L;
                        obj.IncOthSrc.TaxPaidOutsideInd = 0L;
                        obj.IncOthSrc.TaxPayableinInd = 0L;
                        obj.IncOthSrc.TaxReliefinInd = 0L;
                        obj.IncOthSrc.DTAAReliefUs90or90A = "";
                    }

                    // The country totals round the unrounded sums. For example, salary 100.5 and
                    // house property 200.5 store as 100 and 200 in their heads, but their total
                    // 301.0 stores as 301. So a total can differ from the sum of its stored heads.
                    obj.TotalCountryWise = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJson();
                    obj.TotalCountryWise.IncFrmOutsideInd = (long)Math.Round(TotInc);
                    obj.TotalCountryWise.TaxPaidOutsideInd = (long)Math.Round(TotTxPaid);
                    obj.TotalCountryWise.TaxPayableinInd = (long)Math.Round(TotIncDTAA);
                    obj.TotalCountryWise.TaxReliefinInd = (long)Math.Round(TotTxRelief);
                    // The entry is added only after all four heads and the totals are set. Entries
                    // appear in the order of each country's first unconsumed row.
                    ITR2.ScheduleFSI.ScheduleFSIDtls.Add(obj);
                }
            }
        }

        // The marker column is blanked on every call, even when the FSI block was skipped. The
        // next call then sees every row as unconsumed again; without this, a second call would
        // skip every row that was grouped before.
        var loopTo1 = Conversions.ToShort(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
        for (i1 = 0; i1 <= loopTo1; i1 = Conversions.ToShort(i1 + 1))
            sprITR2SchdFSI_Sheet1.Cells[i1, 9].Text = "";
        // The TR schedule is built only when its sheet has rows. Unlike FSI, every row becomes one
        // entry, with no country grouping and no check for a blank country.
        if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
        {
            ITR2.ScheduleTR1 = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleTR1Json();
            ITR2.ScheduleTR1.ScheduleTR = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson>();
            var loopTo2 = Conversions.ToShort(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
            for (i1 = 0; i1 <= loopTo2; i1 = Conversions.ToShort(i1 + 1))
            {
                // Each TR row maps column by column: name, code and identification number in 0 to
                // 2, then tax paid and relief in 3 and 4, and the section in 5.
                BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson();
                obj.CountryName = sprITR2SchdTR_Sheet1.Cells[i1, 0].Text;
                obj.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[i1, 1].Text;
                obj.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[i1, 2].Text;
                // The amounts use the same lenient Val-then-round parsing, so blank cells store 0.
                obj.TaxPaidOutsideIndia = (long)Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i1, 3].Value));
                obj.TaxReliefOutsideIndia = (long)Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i1, 4].Value));
                // The claimed section is set only when column 5 has text. Otherwise
                // ReliefClaimedUsSection keeps the default of a new ScheduleTRJson.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i1, 5].Text, "", false) != 0)
                {
                    // 03-Jul-2016 allow ded 90 or 90A
                    obj.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i1, 5].Text;
                }

                ITR2.ScheduleTR1.ScheduleTR.Add(obj);
            }

            // The four TR totals are read from form text boxes rather than summed from the rows
            // above, so they reflect whatever those boxes show at call time. A blank box gives 0.
            ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia = (long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text));
            ITR2.ScheduleTR1.TotalTaxReliefOutsideIndia = (long)Math.Round(Conversion.Val(txtTxReliefUS90A.Text));
            ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text));
            ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text));
            // The combo text must be exactly "Yes" or "No". Any other text, including blank,
            // leaves TaxPaidOutsideIndFlg, AmtTaxRefunded and AssmtYrTaxRelief unset.
            if (Operators.CompareString(cboTR.Text, "Yes", false) == 0)
            {
                ITR2.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                // Unlike the Val-based reads, this converts the raw box text directly. When Yes is
                // chosen the box must hold a number, because blank or non-numeric text makes the
                // conversion throw instead of giving 0.
                ITR2.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
                ITR2.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
            }
            else if (Operators.CompareString(cboTR.Text, "No", false) == 0)
                ITR2.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
        }

        // 27-June-2016 Schedule FA
        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
        {
            // ScheduleFA is created when any one of the nine listed sheets has rows. The sheet
            // read last, FAG, is not in that test, so rows there alone do not cause ScheduleFA to
            // be built.
            ITR2.ScheduleFA = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson();
            // The foreign bank list is created only when its own sheet has rows. Otherwise
            // DetailsForiegnBank stays unset inside a ScheduleFA that was built for other sheets.
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleFA.DetailsForiegnBank = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson>();
                var loopTo3 = Conversions.ToShort(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1);
                for (i1 = 0; i1 <= loopTo3; i1 = Conversions.ToShort(i1 + 1))
                {
                    BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson();
                    obj.CountryName = sprSchITR2FAA_Sheet1.Cells[i1, 0].Text;
                    obj.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[i1, 1].Text;
                    // Bank name and address are trimmed. Country, code, zip and account number are
                    // copied untrimmed.
                    obj.Bankname = Strings.Trim(sprSchITR2FAA_Sheet1.Cells[i1, 2].Text);
                    obj.AddressOfBank = Strings.Trim(sprSchITR2FAA_Sheet1.Cells[i1, 3].Text);
                    obj.ZipCode = sprSchITR2FAA_Sheet1.Cells[i1, 4].Text;
                    obj.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i1, 5].Text;
                    // The status is taken from the cell's Value rather than its Text, converted to
                    // a string.
                    obj.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i1, 6].Value);
                    // A cell that parses as a date under the current culture is reformatted to
                    // yyyy-MM-dd, for example to "2021-04-15". A blank or unparseable cell stores
                    // an empty string.
                    if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i1, 7].Text))
                        obj.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i1, 7].Text).ToString("yyyy-MM-dd");
                    else
                        obj.AccOpenDate = "";
                    // Peak balance, closing balance and interest in columns 8 to 10 use
                    // Val-then-round, so 1999.5 stores as 2000 and a blank cell stores 0.
                    obj.PeakBalanceDuringYear = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i1, 8].Value));
                    obj.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i1, 9].Value));
                    obj.IntrstAccured = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i1, 10].Value));
                    ITR2.ScheduleFA.DetailsForiegnBank.Add(obj);
                }
            }

            // This list is created whenever ScheduleFA is built, with no row-count check. With no
            // FA2 rows the loop bound is -1, the loop body never runs, and the list stays empty.
            ITR2.ScheduleFA.DtlsForeignCustodialAcc = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson>();
            {
                // The braces only scope the loop-bound variables. They do not add any condition.
                var ForEndVar = Conversions.ToShort(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1);
                for (i1 = 0; i1 <= ForEndVar; i1 = Conversions.ToShort(i1 + 1))
                {
                    BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson();
                    obj.CountryName = sprSchITR2FA2_Sheet1.Cells[i1, 0].Text;
                    obj.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[i1, 1].Text;
                    obj.FinancialInstName = Strings.Trim(sprSchITR2FA2_Sheet1.Cells[i1, 2].Text);
                    obj.FinancialInstAddress = Strings.Trim(sprSchITR2FA2_Sheet1.Cells[i1, 3].Text);
                    obj.ZipCode = sprSchITR2FA2_Sheet1.Cells[i1, 4].Text;
                    obj.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i1, 5].Text;
                    // As with the bank sheet, the status is read from Value, while the other text
                    // fields come from Text.
                    obj.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i1, 6].Value);
                    if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i1, 7].Text))
                        obj.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i1, 7].Text).ToString("yyyy-MM-dd");
                    else
                        obj.AccOpenDate = "";
                    obj.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i1, 8].Value));
                    obj.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i1, 9].Value));
                    // This sheet has two more columns than the bank sheet: gross amount paid or
                    // credited in 10 and the nature of the amount in 11.
                    obj.GrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i1, 10].Value));
                    obj.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i1, 11].Value);
                    ITR2.ScheduleFA.DtlsForeignCustodialAcc.Add(obj);
                }

                // "!= 0" here works the same as the "> 0" used elsewhere, since a row count is
                // never negative.
                if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DtlsForeignEquityDebtInterest = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
                    var ForEndVar1 = Conversions.ToShort(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = 0; i1 <= ForEndVar1; i1 = Conversions.ToShort(i1 + 1))
                    {
                        BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
                        obj.CountryName = sprSchITR2FA3_Sheet1.Cells[i1, 0].Text;
                        obj.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[i1, 1].Text;
                        obj.NameOfEntity = Strings.Trim(sprSchITR2FA3_Sheet1.Cells[i1, 2].Text);
                        obj.AddressOfEntity = Strings.Trim(sprSchITR2FA3_Sheet1.Cells[i1, 3].Text);
                        obj.ZipCode = sprSchITR2FA3_Sheet1.Cells[i1, 4].Text;
                        // The nature of the entity is copied from Text without trimming, unlike
                        // the entity name and address just above.
                        obj.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i1, 5].Text;
                        // The acquisition date uses the same parse-and-reformat rule as the other
                        // date cells, with empty text when no date is recognised.
                        if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i1, 6].Text))
                            obj.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i1, 6].Text).ToString("yyyy-MM-dd");
                        else
                            obj.InterestAcquiringDate = "";
                        // Columns 7 to 11 hold initial value, peak, closing, gross paid and gross
                        // proceeds. Each is rounded independently.
                        obj.InitialValOfInvstmnt = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i1, 7].Value));
                        obj.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i1, 8].Value));
                        obj.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i1, 9].Value));
                        obj.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i1, 10].Value));
                        obj.TotGrossProceeds = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i1, 11].Value));
                        ITR2.ScheduleFA.DtlsForeignEquityDebtInterest.Add(obj);
                    }
                }

                // The insurance list is created only when the FA4 sheet has rows. It holds a
                // contract date and two amounts per row.
                if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleFA.DtlsForeignCashValueInsurance = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
                    var ForEndVar2 = Conversions.ToShort(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = 0; i1 <= ForEndVar2; i1 = Conversions.ToShort(i1 + 1))
                    {
                        BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
                        obj.CountryName = sprSchITR2FA4_Sheet1.Cells[i1, 0].Text;
                        obj.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[i1, 1].Text;
                        obj.FinancialInstName = Strings.Trim(sprSchITR2FA4_Sheet1.Cells[i1, 2].Text);
                        obj.FinancialInstAddress = Strings.Trim(sprSchITR2FA4_Sheet1.Cells[i1, 3].Text);
                        obj.ZipCode = sprSchITR2FA4_Sheet1.Cells[i1, 4].Text;
                        // The contract date is blank when column 5 is not a recognised date.
                        if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i1, 5].Text))
                            obj.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i1, 5].Text).ToString("yyyy-MM-dd");
                        else
                            obj.ContractDate = "";
                        obj.CashValOrSurrenderVal = (long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i1, 6].Value));
                        obj.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i1, 7].Value));
                        ITR2.ScheduleFA.DtlsForeignCashValueInsurance.Add(obj);
                    }
                }

                // On the FAB sheet the zip code is in the last used column, 13, not next to the
                // address as on the FAA to FA4 sheets.
                if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsFinancialInterest = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson>();
                    var ForEndVar3 = Conversions.ToShort(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = 0; i1 <= ForEndVar3; i1 = Conversions.ToShort(i1 + 1))
                    {
                        BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson();
                        obj.CountryName = sprITR2SchFAB_Sheet1.Cells[i1, 0].Text;
                        obj.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[i1, 1].Text;
                        obj.ZipCode = sprITR2SchFAB_Sheet1.Cells[i1, 13].Text;
                        // NatureOfEntity is assigned only when the cell has text, so a blank cell
                        // leaves the property at its default instead of storing an empty string.
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i1, 2].Text, "", false) != 0)
                            obj.NatureOfEntity = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i1, 2].Text);
                        obj.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i1, 3].Text;
                        obj.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i1, 4].Text;
                        // For the interest-nature, tax-schedule and flag columns in these sheets,
                        // the Value is copied when the cell shows text. Otherwise an explicit
                        // empty string (or "N" for the flags) is stored.
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i1, 5].Text, "", false) != 0)
                            obj.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i1, 5].Value);
                        else
                            obj.NatureOfInt = "";
                        if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i1, 6].Text))
                            obj.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i1, 6].Text).ToString("yyyy-MM-dd");
                        else
                            obj.DateHeld = "";
                        // These amounts go through Val, then the double's string form, then
                        // Conversions.ToLong, rather than the Math.Round cast used in the earlier
                        // FA sheets. A blank cell still ends as 0.
                        obj.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i1, 7].Value)));
                        obj.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i1, 8].Value)));
                        obj.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i1, 9].Text);
                        obj.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i1, 10].Value)));
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i1, 11].Text, "", false) != 0)
                            obj.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i1, 11].Value);
                        else
                            obj.IncTaxSch = "";
                        // The schedule number text is trimmed before storing.
                        obj.IncTaxSchNo = Strings.Trim(Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i1, 12].Text));
                        ITR2.ScheduleFA.DetailsFinancialInterest.Add(obj);
                    }
                }

                // The immovable property sheet keeps its zip code in column 11, with the
                // property's details in columns 2 to 10.
                if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsImmovableProperty = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson>();
                    var ForEndVar4 = Conversions.ToShort(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = 0; i1 <= ForEndVar4; i1 = Conversions.ToShort(i1 + 1))
                    {
                        BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson();
                        obj.CountryName = sprITR2SchFAC_Sheet1.Cells[i1, 0].Text;
                        obj.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[i1, 1].Text;
                        obj.ZipCode = sprITR2SchFAC_Sheet1.Cells[i1, 11].Text;
                        // The address is set only when non-blank. Ownership, by contrast, falls
                        // back to an empty string.
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i1, 2].Text, "", false) != 0)
                            obj.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i1, 2].Text;
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i1, 3].Text, "", false) != 0)
                            obj.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i1, 3].Value);
                        else
                            obj.Ownership = "";
                        // The acquisition date is blank unless column 4 parses as a date.
                        if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i1, 4].Text))
                            obj.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i1, 4].Text).ToString("yyyy-MM-dd");
                        else
                            obj.DateOfAcq = "";
                        obj.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i1, 5].Value)));
                        obj.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i1, 6].Value)));
                        obj.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i1, 7].Text);
                        obj.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i1, 8].Value)));
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i1, 9].Text, "", false) != 0)
                            obj.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i1, 9].Value);
                        else
                            obj.IncTaxSch = "";
                        obj.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i1, 10].Text);
                        ITR2.ScheduleFA.DetailsImmovableProperty.Add(obj);
                    }
                }

                // The other-assets sheet has the same column layout as the immovable property
                // sheet, with the nature of the asset in column 2 instead of an address.
                if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsOthAssets = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson>();
                    var ForEndVar5 = Conversions.ToShort(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = 0; i1 <= ForEndVar5; i1 = Conversions.ToShort(i1 + 1))
                    {
                        BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson();
                        obj.CountryName = sprITR2SchFAD_Sheet1.Cells[i1, 0].Text;
                        // Here the country code is trimmed, while the country name and zip are
                        // copied as shown.
                        obj.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i1, 1].Text);
                        obj.ZipCode = sprITR2SchFAD_Sheet1.Cells[i1, 11].Text;
                        obj.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i1, 2].Text;
                        if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[i1, 3].Text, "", false) != 0)
                            obj.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i1, 3].Value);
                        else
                            obj.Ownership = "";
                        if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i1, 4].Text))
                            obj.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i1, 4].Text).ToString("yyyy-MM-dd");
                        else
                            obj.DateOfAcq = "";
                        obj.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i1, 5].Value)));
                        obj.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i1, 6].Value)));
                        obj.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i1, 7].Text);
                        obj.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i1, 8].Value)));
                        if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[i1, 9].Text, "", false) != 0)
                            obj.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i1, 9].Value);
                        else
                            obj.IncTaxSch = "";
                        obj.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i1, 10].Text);
                        ITR2.ScheduleFA.DetailsOthAssets.Add(obj);
                    }
                }

                // The signing-authority sheet uses a different order: institution name and address
                // come first in columns 0 and 1, and country, code and zip sit at the end in
                // columns 10 to 12.
                if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
                    var ForEndVar6 = Conversions.ToShort(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = 0; i1 <= ForEndVar6; i1 = Conversions.ToShort(i1 + 1))
                    {
                        BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
                        obj.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i1, 0].Text);
                        obj.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i1, 1].Text);
                        obj.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i1, 10].Text);
                        obj.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i1, 11].Text);
                        obj.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i1, 12].Text);
                        obj.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i1, 2].Text);
                        obj.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i1, 3].Text);
                        // The peak balance or investment is read with the same Val and string
                        // round trip as the other later FA amounts.
                        obj.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i1, 4].Value)));
                        // The taxability flag falls back to "N" when the cell is blank, instead of
                        // the empty string used for the schedule fields.
                        if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i1, 5].Text, "", false) != 0)
                            obj.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i1, 5].Value);
                        else
                            obj.IncAccuredTaxFlag = "N";
                        // Income accrued and income offered in columns 6 and 7 both parse
                        // leniently, so non-numeric text gives 0.
                        obj.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i1, 6].Value)));
                        obj.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i1, 7].Value)));
                        if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i1, 8].Text, "", false) != 0)
                            obj.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i1, 8].Value);
                        else
                            obj.IncOfferedSch = "";
                        obj.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i1, 9].Text);
                        ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(obj);
                    }
                }

                // The trust sheet is the widest: names and addresses of the trust, trustees,
                // settlor and beneficiaries sit in columns 2 to 9, and the zip code is in column
                // 16.
                if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
                    var ForEndVar7 = Conversions.ToShort(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = 0; i1 <= ForEndVar7; i1 = Conversions.ToShort(i1 + 1))
                    {
                        BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
                        obj.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 0].Text);
                        obj.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 1].Text);
                        obj.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 16].Text);
                        obj.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 2].Text);
                        obj.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 3].Text);
                        obj.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 4].Text);
                        obj.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 5].Text);
                        obj.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 6].Text);
                        obj.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 7].Text);
                        obj.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 8].Text);
                        obj.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 9].Text);
                        // The date the interest was held is blank unless column 10 parses as a
                        // date.
                        if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i1, 10].Text))
                            obj.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i1, 10].Text).ToString("yyyy-MM-dd");
                        else
                            obj.DateHeld = "";
                        // A blank taxability cell defaults to "N", the same rule as on the
                        // signing-authority sheet.
                        if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[i1, 11].Text, "", false) != 0)
                            obj.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i1, 11].Value);
                        else
                            obj.IncDrvTaxFlag = "N";
                        // The income from the trust and the income offered are read leniently from
                        // columns 12 and 13.
                        obj.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i1, 12].Value)));
                        obj.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i1, 13].Value)));
                        if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[i1, 14].Text, "", false) != 0)
                            obj.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i1, 14].Value);
                        else
                            obj.IncOfferedSch = "";
                        obj.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i1, 15].Text);
                        ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(obj);
                    }
                }

                // Like the custodial list, this list is always created once ScheduleFA is built.
                // It stays empty when the FAG sheet has no rows.
                ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
                {
                    var ForEndVar8 = Conversions.ToShort(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1);
                    for (i1 = 0; i1 <= ForEndVar8; i1 = Conversions.ToShort(i1 + 1))
                    {
                        BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
                        obj.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i1, 0].Text);
                        obj.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i1, 1].Text);
                        obj.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i1, 10].Text);
                        obj.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i1, 2].Text);
                        obj.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i1, 3].Text);
                        // The derived income uses the Val and string conversion to a long.
                        obj.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i1, 4].Value)));
                        obj.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i1, 5].Text);
                        // A blank taxability cell again defaults to "N".
                        if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[i1, 6].Text, "", false) != 0)
                            obj.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i1, 6].Value);
                        else
                            obj.IncDrvTaxFlag = "N";
                        // The amount offered uses the Math.Round cast, so a fractional value is
                        // rounded with banker's rounding.
                        obj.IncOfferedAmt = (long)Math.Round(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i1, 7].Value));
                        if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[i1, 8].Text, "", false) != 0)
                            obj.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i1, 8].Value);
                        else
                            obj.IncOfferedSch = "";
                        obj.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i1, 9].Text);
                        ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(obj);
                    }
                }
            }
        }

        // 24-June-2016 Schedule 5A
        if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0)
        {
            // Schedule 5A is built only when the combo reads exactly "Yes". All values come from
            // fixed cells of a single sheet, not from looping over rows.
            ITR2.Schedule5A2014 = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule5A2014Json();
            // The spouse's name is in row 0, column 2. The PAN and Aadhaar share row 1, in columns
            // 2 and 4.
            ITR2.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
            ITR2.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
            ITR2.Schedule5A2014.AadhaarOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 4].Text;
            ITR2.Schedule5A2014.HPHeadIncome = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            // Rows 3 to 5 hold the house property, capital gain and other sources heads. Columns 2
            // to 5 hold the amount received, the spouse's share, the TDS and the spouse's TDS
            // share.
            ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 2].Value));
            ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 3].Value));
            ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 4].Value));
            ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 5].Value));
            ITR2.Schedule5A2014.CapGainHeadIncome = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 2].Value));
            ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 3].Value));
            ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 4].Value));
            ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 5].Value));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 2].Value));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 3].Value));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 4].Value));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 5].Value));
            ITR2.Schedule5A2014.TotalHeadIncome = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            // The total head is read from row 6 of the sheet rather than added up from rows 3 to 5
            // here.
            ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 2].Value));
            ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 3].Value));
            ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 4].Value));
            ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 5].Value));
        }

        {
            // Column 1 of every non-empty AL row is summed only to test whether any movable asset
            // amount was entered.
            var ForEndVar9 = Conversions.ToShort(sprSchAL17_Sheet1.NonEmptyRowCount - 1);
            for (i1 = 0; i1 <= ForEndVar9; i1 = Conversions.ToShort(i1 + 1))
                TotAL = TotAL + Conversion.Val(sprSchAL17_Sheet1.Cells[i1, 1].Value);
            // The asset-liability schedule is built if any of four conditions holds: income above
            // 5000000, a non-zero liability box, a non-zero asset sum, or immovable asset rows.
            // For example, income of 4800000 with one asset cell of 10000 still builds it, because
            // TotAL is 10000. The | operator evaluates all four tests.
            if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000d | Conversion.Val(txtScheduleAL.Text) != 0d | TotAL != 0d | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleAL = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleALJson();
                ITR2.ScheduleAL.ImmovableDetails = new List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson>();
                // With no immovable asset rows the loop does not run, and ImmovableDetails stays
                // an empty list.
                var ForEndVar10 = Conversions.ToShort(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1);
                for (i1 = 0; i1 <= ForEndVar10; i1 = Conversions.ToShort(i1 + 1))
                {
                    BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson obj = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson();
                    obj.Description = Strings.Trim(sprImmovableAsset_Sheet1.Cells[i1, 0].Text);
                    obj.AddressAL = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson.AddressALJson();
                    obj.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[i1, 1].Text;
                    obj.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[i1, 2].Text;
                    obj.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[i1, 3].Text;
                    obj.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[i1, 4].Text;
                    obj.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[i1, 5].Text;
                    // The state cell's text is passed through TPITRMod1.EncodeState, and its
                    // result is stored as the state code.
                    obj.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[i1, 6].Text);
                    // When the country cell contains a hyphen, the second piece of the split is
                    // the country code. For example, "Name-91" splits into "Name" and "91". Any
                    // pieces after a second hyphen are ignored.
                    if (sprImmovableAsset_Sheet1.Cells[i1, 7].Text.Contains("-"))
                    {
                        obj.AddressAL.CountryCode = Strings.Trim(Strings.Split(sprImmovableAsset_Sheet1.Cells[i1, 7].Text, "-")[1]);
                        // A country piece of exactly "91" stores column 8 as a numeric PinCode.
                        // Any other piece stores it as a text ZipCode.
                        if (Operators.CompareString(Strings.Split(sprImmovableAsset_Sheet1.Cells[i1, 7].Text, "-")[1], "91", false) != 0)
                            obj.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[i1, 8].Text;
                        else
                            obj.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[i1, 8].Text);
                    }
                    else
                    {
                        // Without a hyphen, the country code is blank and column 8 is treated as a
                        // numeric PIN.
                        obj.AddressAL.CountryCode = "";
                        // Conversions.ToInteger needs column 8 to hold a number here. Blank or
                        // alphabetic text throws.
                        obj.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[i1, 8].Text);
                    }

                    // The amount is converted straight from the cell text, so it must be numeric.
                    // This differs from the Val-based reads used for the movable assets.
                    obj.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[i1, 9].Text);
                    ITR2.ScheduleAL.ImmovableDetails.Add(obj);
                }

                // The movable assets come from fixed rows of column 1 of the same sheet summed
                // into TotAL. Rows 1 to 3 hold jewellery, art and vehicles, and rows 5 to 9 hold
                // deposits, shares, insurance, loans and cash. Rows 0 and 4 feed only the TotAL
                // test.
                ITR2.ScheduleAL.MovableAsset = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleALJson.MovableAssetJson();
                ITR2.ScheduleAL.MovableAsset.DepositsInBank = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[5, 1].Value));
                ITR2.ScheduleAL.MovableAsset.SharesAndSecurities = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[6, 1].Value));
                ITR2.ScheduleAL.MovableAsset.InsurancePolicies = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[7, 1].Value));
                ITR2.ScheduleAL.MovableAsset.LoansAndAdvancesGiven = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[8, 1].Value));
                ITR2.ScheduleAL.MovableAsset.CashInHand = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[9, 1].Value));
                ITR2.ScheduleAL.MovableAsset.JewelleryBullionEtc = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[1, 1].Value));
                ITR2.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[2, 1].Value));
                ITR2.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts = (long)Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[3, 1].Value));
                // The liability total comes from the same text box used in the build condition,
                // with blank text giving 0.
                ITR2.ScheduleAL.LiabilityInRelatAssets = (long)Math.Round(Conversion.Val(txtScheduleAL.Text));
            }
        }
    }
}
