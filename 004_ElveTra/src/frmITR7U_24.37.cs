/*
 * Copies what the user entered in the form's spreadsheet grids, text boxes and one data table into
 * nested schedule objects of the ITR7 JSON model that the caller passes by reference. ScheduleLA
 * is built only when the exemption combo reads "13A:Section 13A" and at least one of its key grid
 * rows has data. ScheduleET follows the same rule for "13B:Section 13B". ScheduleVC and ScheduleAI
 * are rebuilt on every call. Dates are written as yyyy-MM-dd only when the cell text parses as a
 * date, and amounts are parsed with Val and rounded to whole longs.
 */
namespace ElveTra;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

public partial class frmITR7U_24 : Form
{

    /// <summary>
    /// Fills ScheduleLA, ScheduleET and ScheduleVC on the caller's ITR7. Because the parameter is
    /// passed by ref, the assignments reach the caller's instance whether the model type is a class
    /// or a struct. Each schedule it builds is a new object, so a repeated call replaces the
    /// previous one rather than merging into it.
    /// </summary>
    private void GenerateSchedule_LA_ET_VC(ref ITR7U_24MainJson.ITR7Json ITR7)
    {
        // In C#, `|` binds tighter than `&&`, so this reads as "section is 13A AND (any of rows 0,
        // 3, 4, 14, 16, 17 is non-blank)". For example, 13A with only row 16 filled still builds
        // the schedule. Because the non-short-circuit `|` is used, every comparison is evaluated.
        if (Operators.CompareString(cboSecExemptionClaimed.Text, "13A:Section 13A", false) == 0 && Operators.CompareString(sprSchLA_Sheet1.Cells[0, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[3, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[4, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[14, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[16, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[17, 2].Text, "", false) != 0)
        {
            ITR7.ScheduleLA = new ITR7U_24MainJson.ITR7Json.ScheduleLAJson();
            // Row 0 stores the cell's Value, while rows 1, 7 to 12 copy the displayed Text. Value
            // and Text can differ for cells whose shown text is not their stored value.
            ITR7.ScheduleLA.RegisterUS29A = Conversions.ToString(sprSchLA_Sheet1.Cells[0, 2].Value);
            ITR7.ScheduleLA.RegisterNum = sprSchLA_Sheet1.Cells[1, 2].Text;
            // A blank or unparseable date leaves DateRegisterUS29A unassigned instead of raising
            // an error.
            if (Information.IsDate(sprSchLA_Sheet1.Cells[2, 2].Text))
            {
                ITR7.ScheduleLA.DateRegisterUS29A = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[2, 2].Text), "yyyy-MM-dd");
            }

            // Set only when row 25 shows "Yes". Any other text leaves RecognizedByECI unassigned
            // rather than writing a negative.
            if (Operators.CompareString(sprSchLA_Sheet1.Cells[25, 2].Text, "Yes", false) == 0)
            {
                ITR7.ScheduleLA.RecognizedByECI = Conversions.ToString(sprSchLA_Sheet1.Cells[25, 2].Value);
            }

            if (Information.IsDate(sprSchLA_Sheet1.Cells[26, 2].Text))
            {
                ITR7.ScheduleLA.DateOfRecognition = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[26, 2].Text), "yyyy-MM-dd");
            }

            // The audit block nests two checks: row 3's shown text must be "Yes", and row 4's
            // Value must equal "Y" exactly. The comparison is binary because the text-compare flag
            // is false, so "y" does not match.
            if (Operators.CompareString(sprSchLA_Sheet1.Cells[3, 2].Text, "Yes", false) == 0)
            {
                ITR7.ScheduleLA.BooksOfAccMaintained = Conversions.ToString(sprSchLA_Sheet1.Cells[3, 2].Value);
                ITR7.ScheduleLA.AccountsAudited = Conversions.ToString(sprSchLA_Sheet1.Cells[4, 2].Value);
                if (Operators.ConditionalCompareObjectEqual(sprSchLA_Sheet1.Cells[4, 2].Value, "Y", false))
                {
                    ITR7.ScheduleLA.AuditDetailsSchLA = new ITR7U_24MainJson.ITR7Json.ScheduleLAJson.AuditDetailsSchLAJson();
                    if (Information.IsDate(sprSchLA_Sheet1.Cells[2, 2].Text))
                    {
                        ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[2, 2].Text), "yyyy-MM-dd");
                    }

                    // Auditor and firm fields are copied verbatim, so blank cells become empty
                    // strings in the JSON.
                    ITR7.ScheduleLA.AuditDetailsSchLA.AuditorName = sprSchLA_Sheet1.Cells[7, 2].Text;
                    ITR7.ScheduleLA.AuditDetailsSchLA.AuditorMemNo = sprSchLA_Sheet1.Cells[8, 2].Text;
                    ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmName = sprSchLA_Sheet1.Cells[9, 2].Text;
                    ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmRegNo = sprSchLA_Sheet1.Cells[10, 2].Text;
                    ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmPAN = sprSchLA_Sheet1.Cells[11, 2].Text;
                    ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmAadhaar = sprSchLA_Sheet1.Cells[12, 2].Text;
                    // AuditDate comes from row 13 and is skipped when that text is not a date.
                    if (Information.IsDate(sprSchLA_Sheet1.Cells[13, 2].Text))
                    {
                        ITR7.ScheduleLA.AuditDetailsSchLA.AuditDate = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[13, 2].Text), "yyyy-MM-dd");
                    }
                }
            }

            // SubmissionDate is only considered when row 14 is non-blank. A date in row 15 alone
            // is ignored.
            if (Operators.CompareString(sprSchLA_Sheet1.Cells[14, 2].Text, "", false) != 0)
            {
                ITR7.ScheduleLA.ReportUs29 = Conversions.ToString(sprSchLA_Sheet1.Cells[14, 2].Value);
                if (Information.IsDate(sprSchLA_Sheet1.Cells[15, 2].Text))
                {
                    ITR7.ScheduleLA.SubmissionDate = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[15, 2].Text), "yyyy-MM-dd");
                }
            }

            // Row 17 is read only when row 16 has text, so an electoral-bond amount without row 16
            // is dropped.
            if (Operators.CompareString(sprSchLA_Sheet1.Cells[16, 2].Text, "", false) != 0)
            {
                ITR7.ScheduleLA.VoluntaryContribution = Conversions.ToString(sprSchLA_Sheet1.Cells[16, 2].Value);
                ITR7.ScheduleLA.VoluntaryContributionElecBond = Conversions.ToString(sprSchLA_Sheet1.Cells[17, 2].Value);
            }

            if (Operators.CompareString(sprSchLA_Sheet1.Cells[18, 2].Text, "", false) != 0)
            {
                ITR7.ScheduleLA.DonExceElectoralBond = Conversions.ToString(sprSchLA_Sheet1.Cells[18, 2].Value);
            }

            // Rows 19 to 23 are parsed with Val, which reads the leading number and stops at the
            // first character it doesn't accept. Math.Round then rounds half to even. For example,
            // "2500.5" gives 2500, and "1,500" gives 1 because Val stops at the comma. The checked
            // cast throws OverflowException for values outside the long range.
            ITR7.ScheduleLA.TotVCReceived = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[19, 2].Value))));
            ITR7.ScheduleLA.AggregateVCUpto20000 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[20, 2].Value))));
            ITR7.ScheduleLA.AggregateVC2000Cash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[21, 2].Value))));
            ITR7.ScheduleLA.AggregateVC2000OtherThanCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[22, 2].Value))));
            ITR7.ScheduleLA.AggregateVCMoreThan20000 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLA_Sheet1.Cells[23, 2].Value))));
        }

        // Same precedence as the LA test: section 13B AND (any of rows 0, 1, 2, 3, 9 is non-blank,
        // or rows 9, 12, 13 parse to more than zero). A negative-only row 12 with no other data
        // does not build the schedule.
        if (Operators.CompareString(cboSecExemptionClaimed.Text, "13B:Section 13B", false) == 0 && Operators.CompareString(sprSchET_Sheet1.Cells[9, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[3, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[2, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[0, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[1, 2].Text, "", false) != 0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[9, 2].Value)) > 0.0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[12, 2].Value)) > 0.0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[13, 2].Value)) > 0.0)
        {
            ITR7.ScheduleET = new ITR7U_24MainJson.ITR7Json.ScheduleETJson();
            // Unlike Schedule LA, these flags are always written: "Yes" maps to "Y", and anything
            // else, including a blank cell, maps to "N".
            if (Operators.CompareString(sprSchET_Sheet1.Cells[0, 2].Text, "Yes", false) == 0)
            {
                ITR7.ScheduleET.BooksOfAccMaintained = "Y";
            }
            else
            {
                ITR7.ScheduleET.BooksOfAccMaintained = "N";
            }

            if (Operators.CompareString(sprSchET_Sheet1.Cells[1, 2].Text, "Yes", false) == 0)
            {
                ITR7.ScheduleET.VoluntaryContribution = "Y";
            }
            else
            {
                ITR7.ScheduleET.VoluntaryContribution = "N";
            }

            if (Operators.CompareString(sprSchET_Sheet1.Cells[2, 2].Text, "Yes", false) == 0)
            {
                ITR7.ScheduleET.RecordsMaintainedWithPAN = "Y";
            }
            else
            {
                ITR7.ScheduleET.RecordsMaintainedWithPAN = "N";
            }

            if (Operators.CompareString(sprSchET_Sheet1.Cells[3, 2].Text, "Yes", false) == 0)
            {
                ITR7.ScheduleET.AccountsAudited = "Y";
                // The audit report date is read only when audited is "Yes". An unparseable date
                // leaves AuditReportDate unassigned.
                if (Information.IsDate(sprSchET_Sheet1.Cells[4, 2].Text))
                {
                    ITR7.ScheduleET.AuditReportDate = Conversions.ToDate(sprSchET_Sheet1.Cells[4, 2].Text).ToString("yyyy-MM-dd");
                }
            }
            else
            {
                ITR7.ScheduleET.AccountsAudited = "N";
            }

            if (Operators.CompareString(sprSchET_Sheet1.Cells[5, 2].Text, "Yes", false) == 0)
            {
                ITR7.ScheduleET.ReportAsPerRule17CA = "Y";
            }
            else
            {
                ITR7.ScheduleET.ReportAsPerRule17CA = "N";
            }

            // The contribution details are always created inside Schedule ET, so blank rows 7 to
            // 14 appear as zeros rather than being omitted.
            ITR7.ScheduleET.VoluntaryContributionDtls = new ITR7U_24MainJson.ITR7Json.ScheduleETJson.VoluntaryContributionDtlsJson();
            // Val returns a double, which is turned into text and then converted by ToLong, ending
            // in a whole-number rounding. For example, 100.5 becomes "100.5" and then 100. Very
            // large values print in exponent form and overflow on the way back.
            ITR7.ScheduleET.VoluntaryContributionDtls.OpeningBalance = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[7, 2].Value))));
            ITR7.ScheduleET.VoluntaryContributionDtls.VoluntaryContributionDuringYr = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[8, 2].Value))));
            ITR7.ScheduleET.VoluntaryContributionDtls.TotalAfterVoluntaryContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[9, 2].Value))));
            ITR7.ScheduleET.VoluntaryContributionDtls.AmtDistToPoliticalParties = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[10, 2].Value))));
            ITR7.ScheduleET.VoluntaryContributionDtls.AmtSpentOnManagingAffairs = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[11, 2].Value))));
            ITR7.ScheduleET.VoluntaryContributionDtls.Total = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[12, 2].Value))));
            ITR7.ScheduleET.VoluntaryContributionDtls.TotAmtExeUndSec13B = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[13, 2].Value))));
            ITR7.ScheduleET.VoluntaryContributionDtls.ClosingBalance = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[14, 2].Value))));
        }

        // Schedule VC does not depend on the exemption section. It is rebuilt from the text boxes
        // on every call.
        ITR7.ScheduleVC = new ITR7U_24MainJson.ITR7Json.ScheduleVCJson();
        ITR7.ScheduleVC.Local = new ITR7U_24MainJson.ITR7Json.ScheduleVCJson.LocalJson();
        // A blank text box gives Val("") = 0, so empty fields serialize as 0 rather than being
        // left out.
        ITR7.ScheduleVC.Local.CorpusFundDonation = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtCorpusFundDonation.Text)));
        // These two fields use the direct checked round instead of the string round trip. The
        // resulting rounding is the same.
        ITR7.ScheduleVC.Local.CorpusFundDonationUS80G2b = checked((long)Math.Round(Conversion.Val(txtCorpusFundDonationUS80G2b.Text)));
        ITR7.ScheduleVC.Local.CorpusFundDonationOther80G2b = checked((long)Math.Round(Conversion.Val(txtCorpusFundDonationOther80G2b.Text)));
        ITR7.ScheduleVC.Local.GrantsReceivedFormGovt = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtGrantsReceivedFormGovt.Text)));
        ITR7.ScheduleVC.Local.GrantsReceivedFromCompanie = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtGrantsReceivedFromCompanie.Text)));
        ITR7.ScheduleVC.Local.OtherSpecificGrants = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSpecificGrants.Text)));
        ITR7.ScheduleVC.Local.OtherDonation = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtOtherDonation.Text)));
        ITR7.ScheduleVC.Local.TotalOtherThanCorpusFund = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtOthCurpusTotal.Text)));
        ITR7.ScheduleVC.Local.VoluntaryContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtVoluntaryContriFund.Text)));
        // The foreign block mirrors the local one but has no separate specific-grant lines. Its
        // other-than-corpus figure comes from a single box.
        ITR7.ScheduleVC.Foreign = new ITR7U_24MainJson.ITR7Json.ScheduleVCJson.ForeignJson();
        ITR7.ScheduleVC.Foreign.CorpusFundDonation = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtFCorpusFundDonation.Text)));
        ITR7.ScheduleVC.Foreign.CorpusFundDonationUS80G2b = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtFCorpusFundDonationUS80G2b.Text)));
        ITR7.ScheduleVC.Foreign.CorpusFundDonationOther80G2b = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtFCorpusFundDonationOther80G2b.Text)));
        ITR7.ScheduleVC.Foreign.OtherThanCorpusFund = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtFOtherThanCorpusFund.Text)));
        ITR7.ScheduleVC.Foreign.ForeignContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtForeignContriFund.Text)));
        // The purpose is copied as entered, without trimming.
        ITR7.ScheduleVC.Foreign.PurposeOfContribution = txtPurposeOfContribution.Text;
        // The total is taken as typed in its text box and is not computed from the local and
        // foreign figures here.
        ITR7.ScheduleVC.TotalContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalContriFund.Text)));
        ITR7.ScheduleVC.AnonymousDonations = new ITR7U_24MainJson.ITR7Json.ScheduleVCJson.AnonymousDonationsJson();
        // All four anonymous-donation figures come straight from their text boxes, and no relation
        // between them is enforced here.
        ITR7.ScheduleVC.AnonymousDonations.AggregateAnonymousDonations = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtAnonymousAggregateInc.Text)));
        ITR7.ScheduleVC.AnonymousDonations.TotalDonationsReceived = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtDonationRcvd.Text)));
        ITR7.ScheduleVC.AnonymousDonations.AnonymousDonations115BBC = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtDonationChargable.Text)));
        ITR7.ScheduleVC.AnonymousDonations.AnonymousDonationsOthr115BBC = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtDonationOther.Text)));
    }

    /// <summary>
    /// Rebuilds ScheduleAI on the caller's ITR7 from the form's income text boxes and the
    /// other-income table. Fixed headings are parsed like the other amounts (Val, round half to
    /// even, checked cast to long).
    /// </summary>
    private void GenerateSchedule_AI_ER_EC(ref ITR7U_24MainJson.ITR7Json ITR7)
    {
        ITR7.ScheduleAI = new ITR7U_24MainJson.ITR7Json.ScheduleAIJson();
        ITR7.ScheduleAI.RecptMainObj = checked((long)Math.Round(Conversion.Val(txtSchAIMainObject.Text)));
        ITR7.ScheduleAI.RecptsIncidentalObj = checked((long)Math.Round(Conversion.Val(txtSchAIIncidental.Text)));
        ITR7.ScheduleAI.Rent = checked((long)Math.Round(Conversion.Val(txtSchAIRent.Text)));
        ITR7.ScheduleAI.Commission = checked((long)Math.Round(Conversion.Val(txtSchAICommission.Text)));
        ITR7.ScheduleAI.DividendIncome = checked((long)Math.Round(Conversion.Val(txtSchAIDivident.Text)));
        ITR7.ScheduleAI.InterestIncome = checked((long)Math.Round(Conversion.Val(txtSchAIInterest.Text)));
        ITR7.ScheduleAI.AgricultureIncome = checked((long)Math.Round(Conversion.Val(txtSchAIAgri.Text)));
        ITR7.ScheduleAI.NetConsdrnTrnsfrCapAsst = checked((long)Math.Round(Conversion.Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)));
        // The other-income list is attached only when the table has rows. With an empty table,
        // OthersInc keeps whatever a fresh ScheduleAIJson holds.
        if (dtAI_OthInc.Rows.Count > 0)
        {
            ITR7.ScheduleAI.OthersInc = new ITR7U_24MainJson.ITR7Json.ScheduleAIJson.OthersIncJson();
            ITR7.ScheduleAI.OthersInc.OthersIncDtls = new System.Collections.Generic.List<ITR7U_24MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson>();
            int num = 0;
            int num2 = checked(dtAI_OthInc.Rows.Count - 1);
            // The loop counter is the class member i, not a local. After this method returns, i
            // equals the row count, which matters to any other code that reads that member.
            i = num;
            while (i <= num2)
            {
                var othersIncDtlsJson = new ITR7U_24MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson();
                // Col1 holds the nature of the income and is trimmed. A DBNull cell yields "" from
                // ToString, so an empty nature is written and the amount parses to 0.
                othersIncDtlsJson.OthNatOfInc = Strings.Trim(dtAI_OthInc.Rows[i]["Col1"].ToString());
                // The amount goes through the same Val-and-round path. For example, "750.5" gives
                // 750, and text such as "abc" gives 0.
                othersIncDtlsJson.OthAmount = checked((long)Math.Round(Conversion.Val(dtAI_OthInc.Rows[i]["Col2"].ToString())));
                ITR7.ScheduleAI.OthersInc.OthersIncDtls.Add(othersIncDtlsJson);
                checked { i++; }
            }
        }

        // The other-income total is read from its text box and is not summed from the rows added
        // above, so the two can disagree.
        ITR7.ScheduleAI.TotalofOtherIncomes = checked((long)Math.Round(Conversion.Val(txtSchAIOthers.Text)));
        ITR7.ScheduleAI.PassThroughIncome = checked((long)Math.Round(Conversion.Val(txtPassThroughIncome.Text)));
        ITR7.ScheduleAI.TotalofAggregateIncomes = checked((long)Math.Round(Conversion.Val(txtSchAITotal.Text)));
    }
}
