/*
 * Copies the LA, ET and VC schedules of a parsed ITR7 JSON object into this form's spreadsheet
 * cells and text boxes, and keeps totals for four capital-gain deduction grids.
 * ImportSchedule_LA_ET_VC reads each section and sub-section only when it is present, so an absent
 * part leaves its controls as they were. Most dates are written as dd/MM/yyyy text after an IsDate
 * check, and the Y/N flags of schedule ET are shown as Yes/No. After importing, it calls
 * txtAnonymousAggregateInc_TextChanged so that handler runs against the imported value. Each
 * Change handler rebuilds its total box by summing one column over the sheet's non-empty rows.
 */
using System.Data.SqlTypes;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR7U_25MainJson;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Reads from ITR7 and writes to fixed cells in column 2 of the LA and ET sheets and to the
        /// VC text boxes. It does not assign ITR7 itself. Rows 5, 6 and 19 of the LA sheet and row
        /// 6 of the ET sheet are not written here.
        /// </summary>
        void ImportSchedule_LA_ET_VC(ref ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleLA))
            {

                // Cells that take the raw property go through Value. String fields and formatted
                // dates go through Text.
                sprSchLA_Sheet1.Cells[0, 2].Value = ITR7.ScheduleLA.RegisterUS29A;
                sprSchLA_Sheet1.Cells[1, 2].Text = ITR7.ScheduleLA.RegisterNum;
                // A null or unparseable date leaves the cell untouched. For example, "2023-04-01"
                // passes IsDate and is shown as "01/04/2023".
                if (!Information.IsNothing(ITR7.ScheduleLA.DateRegisterUS29A) && Information.IsDate(ITR7.ScheduleLA.DateRegisterUS29A))
                {
                    sprSchLA_Sheet1.Cells[2, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.DateRegisterUS29A), "dd/MM/yyyy");
                }

                sprSchLA_Sheet1.Cells[25, 2].Value = ITR7.ScheduleLA.RecognizedByECI;
                if (Information.IsDate(ITR7.ScheduleLA.DateOfRecognition))
                {
                    sprSchLA_Sheet1.Cells[26, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.DateOfRecognition), "dd/MM/yyyy");
                }
                // The audit block runs only when BooksOfAccMaintained is present. Auditor rows 7
                // to 13 are filled only when AccountsAudited is exactly "Y". CompareString with
                // false does a binary, case-sensitive compare, so "y" or "Yes" skips them.
                if (!Information.IsNothing(ITR7.ScheduleLA.BooksOfAccMaintained))
                {
                    sprSchLA_Sheet1.Cells[3, 2].Value = ITR7.ScheduleLA.BooksOfAccMaintained;
                    sprSchLA_Sheet1.Cells[4, 2].Value = ITR7.ScheduleLA.AccountsAudited;
                    if (Operators.CompareString(ITR7.ScheduleLA.AccountsAudited, "Y", false) == 0)
                    {
                        if (!Information.IsNothing(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit) && Information.IsDate(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit))
                        {
                            sprSchLA_Sheet1.Cells[2, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit), "dd/MM/yyyy");
                        }
                        sprSchLA_Sheet1.Cells[7, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AuditorName;
                        sprSchLA_Sheet1.Cells[8, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AuditorMemNo;
                        sprSchLA_Sheet1.Cells[9, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmName;
                        sprSchLA_Sheet1.Cells[10, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmRegNo;
                        sprSchLA_Sheet1.Cells[11, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmPAN;
                        sprSchLA_Sheet1.Cells[12, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmAadhaar;
                        if (!Information.IsNothing(ITR7.ScheduleLA.AuditDetailsSchLA.AuditDate))
                        {
                            sprSchLA_Sheet1.Cells[13, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.AuditDetailsSchLA.AuditDate), "dd/MM/yyyy");
                        }
                    }
                }
                // Rows 14 and 15 belong together. The submission date is written only when the
                // report flag exists and the date parses.
                if (!Information.IsNothing(ITR7.ScheduleLA.ReportUs29))
                {
                    sprSchLA_Sheet1.Cells[14, 2].Value = ITR7.ScheduleLA.ReportUs29;
                    if (Information.IsDate(ITR7.ScheduleLA.SubmissionDate))
                    {
                        sprSchLA_Sheet1.Cells[15, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.SubmissionDate), "dd/MM/yyyy");
                    }
                }

                // Rows 16 and 17 are filled together, keyed on VoluntaryContribution being
                // present, even if the electoral-bond value is null.
                if (!Information.IsNothing(ITR7.ScheduleLA.VoluntaryContribution))
                {
                    sprSchLA_Sheet1.Cells[16, 2].Value = ITR7.ScheduleLA.VoluntaryContribution;
                    sprSchLA_Sheet1.Cells[17, 2].Value = ITR7.ScheduleLA.VoluntaryContributionElecBond;
                }
                if (!Information.IsNothing(ITR7.ScheduleLA.DonExceElectoralBond))
                {
                    sprSchLA_Sheet1.Cells[18, 2].Text = ITR7.ScheduleLA.DonExceElectoralBond;
                }
                // Rows 20 to 24 are written whenever ScheduleLA exists, with no per-field check.
                sprSchLA_Sheet1.Cells[20, 2].Value = ITR7.ScheduleLA.TotVCReceived;
                sprSchLA_Sheet1.Cells[21, 2].Value = ITR7.ScheduleLA.AggregateVCUpto20000;
                sprSchLA_Sheet1.Cells[22, 2].Value = ITR7.ScheduleLA.AggregateVC2000Cash;
                sprSchLA_Sheet1.Cells[23, 2].Value = ITR7.ScheduleLA.AggregateVC2000OtherThanCash;
                sprSchLA_Sheet1.Cells[24, 2].Value = ITR7.ScheduleLA.AggregateVCMoreThan20000;
            }

            if (!Information.IsNothing(ITR7.ScheduleET))
            {
                // Operators.CompareString treats a null string as empty, so a missing flag shows
                // "No" rather than throwing. Only an exact "Y" gives "Yes". IIf returns object,
                // hence the ToString conversion.
                sprSchET_Sheet1.Cells[0, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.BooksOfAccMaintained, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[1, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.VoluntaryContribution, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[2, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.RecordsMaintainedWithPAN, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[3, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.AccountsAudited, "Y", false) == 0, "Yes", "No"));
                // Same date rule as schedule LA. An absent or invalid audit report date leaves row
                // 4 unchanged.
                if (!Information.IsNothing(ITR7.ScheduleET.AuditReportDate) && Information.IsDate(ITR7.ScheduleET.AuditReportDate))
                {
                    sprSchET_Sheet1.Cells[4, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleET.AuditReportDate), "dd/MM/yyyy");
                }
                sprSchET_Sheet1.Cells[5, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.ReportAsPerRule17CA, "Y", false) == 0, "Yes", "No"));
                // The contribution details fill rows 7 to 14 only when the nested object exists.
                // The Yes/No rows above are written regardless.
                if (!Information.IsNothing(ITR7.ScheduleET.VoluntaryContributionDtls))
                {
                    sprSchET_Sheet1.Cells[7, 2].Value = ITR7.ScheduleET.VoluntaryContributionDtls.OpeningBalance;
                    sprSchET_Sheet1.Cells[8, 2].Value = ITR7.ScheduleET.VoluntaryContributionDtls.VoluntaryContributionDuringYr;
                    sprSchET_Sheet1.Cells[9, 2].Value = ITR7.ScheduleET.VoluntaryContributionDtls.TotalAfterVoluntaryContribution;
                    sprSchET_Sheet1.Cells[10, 2].Value = ITR7.ScheduleET.VoluntaryContributionDtls.AmtDistToPoliticalParties;
                    sprSchET_Sheet1.Cells[11, 2].Value = ITR7.ScheduleET.VoluntaryContributionDtls.AmtSpentOnManagingAffairs;
                    sprSchET_Sheet1.Cells[12, 2].Value = ITR7.ScheduleET.VoluntaryContributionDtls.Total;
                    sprSchET_Sheet1.Cells[13, 2].Value = ITR7.ScheduleET.VoluntaryContributionDtls.TotAmtExeUndSec13B;
                    sprSchET_Sheet1.Cells[14, 2].Value = ITR7.ScheduleET.VoluntaryContributionDtls.ClosingBalance;
                }
            }

            if (!Information.IsNothing(ITR7.ScheduleVC))
            {
                // Local, Foreign and AnonymousDonations are each optional on their own, so any
                // combination of the three groups may be filled.
                if (!Information.IsNothing(ITR7.ScheduleVC.Local))
                {
                    txtCorpusFundDonation.Text = Conversions.ToString(ITR7.ScheduleVC.Local.CorpusFundDonation);
                    txtGrantsReceivedFormGovt.Text = Conversions.ToString(ITR7.ScheduleVC.Local.GrantsReceivedFormGovt);
                    txtGrantsReceivedFromCompanie.Text = Conversions.ToString(ITR7.ScheduleVC.Local.GrantsReceivedFromCompanie);
                    txtSpecificGrants.Text = Conversions.ToString(ITR7.ScheduleVC.Local.OtherSpecificGrants);
                    txtOtherDonation.Text = Conversions.ToString(ITR7.ScheduleVC.Local.OtherDonation);
                    txtOthCurpusTotal.Text = Conversions.ToString(ITR7.ScheduleVC.Local.TotalOtherThanCorpusFund);
                    txtCorpusFundDonationUS80G2b.Text = Conversions.ToString(ITR7.ScheduleVC.Local.CorpusFundDonationUS80G2b);
                    txtCorpusFundDonationOther80G2b.Text = Conversions.ToString(ITR7.ScheduleVC.Local.CorpusFundDonationOther80G2b);
                    txtVoluntaryContriFund.Text = Conversions.ToString(ITR7.ScheduleVC.Local.VoluntaryContribution);
                }
                if (!Information.IsNothing(ITR7.ScheduleVC.Foreign))
                {
                    txtFCorpusFundDonationUS80G2b.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonationUS80G2b);
                    txtFCorpusFundDonationOther80G2b.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonationOther80G2b);
                    txtFCorpusFundDonation.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonation);
                    txtFOtherThanCorpusFund.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.OtherThanCorpusFund);
                    txtForeignContriFund.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.ForeignContribution);
                    // The purpose is already text, so it is assigned without conversion, unlike
                    // the amount boxes.
                    txtPurposeOfContribution.Text = ITR7.ScheduleVC.Foreign.PurposeOfContribution;
                }
                if (!Information.IsNothing(ITR7.ScheduleVC.AnonymousDonations))
                {
                    txtAnonymousAggregateInc.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AggregateAnonymousDonations);
                    txtDonationRcvd.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.TotalDonationsReceived);
                    txtDonationChargable.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonations115BBC);
                    txtDonationOther.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonationsOthr115BBC);
                }
                // The total is written whenever ScheduleVC exists, even if none of its three
                // sub-sections do.
                txtTotalContriFund.Text = Conversions.ToString(ITR7.ScheduleVC.TotalContribution);
            }
            // This call sits outside every presence check, so it runs after every import,
            // including one with no VC section. The null sender and arguments mean that handler
            // must not rely on them.
            txtAnonymousAggregateInc_TextChanged(null, null);
        }

        /// <summary>
        /// Rebuilds the 54GA total from column 4 on every change to the grid. The box is cleared
        /// first so the sum starts from zero, since Val("") is 0. For example, rows holding 1000,
        /// 250.5 and an empty cell give "1250.5".
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            // With an empty sheet loopTo is -1, so the loop never runs and the box is left as ""
            // rather than "0". The checked arithmetic throws on overflow instead of wrapping.
            int loopTo = checked(sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1);
            // The running total is kept in the text box itself and re-parsed with Val on each
            // pass. Non-numeric cells add 0.
            for (int i = 0; i <= loopTo; i = checked(i + 1))
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value)));
        }

        /// <summary>
        /// Same pattern as the 54GA handler, summing column 4 of the 54G sheet into
        /// txtTotalDeduction54G.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            int loopTo = checked(sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i = checked(i + 1))
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54G_Sheet1.Cells[i, 4].Value)));
        }

        /// <summary>
        /// Same pattern, but the 54EC amounts are read from column 3 rather than column 4.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            int loopTo = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i = checked(i + 1))
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value)));
        }

        /// <summary>
        /// Same pattern for 54D, summing column 4 into txtTotalDeduction54D.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            int loopTo = checked(sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i = checked(i + 1))
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54D_Sheet1.Cells[i, 4].Value)));
        }
    }

}
