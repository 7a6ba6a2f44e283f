/*
 * Copies three schedules of a deserialized return object (LA, ET and VC) into the form's
 * spreadsheet sheets and text boxes, and keeps four deduction totals in step with their grids. The
 * import checks each section and most nested sections for null before reading it, so an absent
 * section leaves its controls as they were. Dates are written only when they parse as dates, and
 * are formatted into cell text. Each grid Change handler rebuilds its total from scratch on every
 * edit, so the total depends only on the grid's current contents and not on its previous text.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.OleDb;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using BriteRex.API21;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {

        /// <summary>
        /// Reads from ITR7 and writes values into fixed row positions of column 2 on the LA and ET
        /// sheets and into named text boxes for VC. ITR7 is passed by ref but never reassigned
        /// here.
        /// </summary>
        private void ImportSchedule_LA_ET_VC(ref ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Without ScheduleLA, the whole LA block is skipped and the LA sheet keeps whatever it
            // held before.
            if (Information.IsNothing(ITR7.ScheduleLA) == false)
            {
                sprSchLA_Sheet1.Cells[0, 2].Value = ITR7.ScheduleLA.RegisterUS29A;
                sprSchLA_Sheet1.Cells[1, 2].Value = ITR7.ScheduleLA.RegisterNum;
                // The null check and the IsDate check both gate the write, so a missing or
                // unparseable registration date leaves cell [2,2] unchanged instead of throwing in
                // ToDate.
                if (Information.IsNothing(ITR7.ScheduleLA.DateRegisterUS29A) == false)
                {
                    if (Information.IsDate(ITR7.ScheduleLA.DateRegisterUS29A))
                    {
                        sprSchLA_Sheet1.Cells[2, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.DateRegisterUS29A), "dd/MM/yyyy");
                    }


                }

                // RecognizedByECI is copied unconditionally. DateOfRecognition is written only if
                // IsDate accepts it, so a null or non-date value leaves row 26 as is.
                sprSchLA_Sheet1.Cells[25, 2].Value = ITR7.ScheduleLA.RecognizedByECI;
                if (Information.IsDate(ITR7.ScheduleLA.DateOfRecognition))
                {
                    {
                        sprSchLA_Sheet1.Cells[26, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.DateOfRecognition), "dd/MM/yyyy");
                    }
                }

                // This guard covers the audit flag and all audit details as well, so a null
                // BooksOfAccMaintained skips rows 3 to 13 entirely.
                if (Information.IsNothing(ITR7.ScheduleLA.BooksOfAccMaintained) == false)
                {
                    sprSchLA_Sheet1.Cells[3, 2].Value = ITR7.ScheduleLA.BooksOfAccMaintained;
                    sprSchLA_Sheet1.Cells[4, 2].Value = ITR7.ScheduleLA.AccountsAudited;
                    // CompareString with false is a binary, case-sensitive comparison, so only an
                    // exact "Y" copies the auditor details; "y", "N" or null skip them.
                    if (Operators.CompareString(ITR7.ScheduleLA.AccountsAudited, "Y", false) == 0)
                    {
                        if (Information.IsNothing(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit) == false)
                        {
                            if (Information.IsDate(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit))
                            {
                                {
                                    sprSchLA_Sheet1.Cells[2, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit), "dd/MM/yyyy");
                                }
                            }
                        }

                        // Auditor fields go into Text rather than Value, so they are shown as
                        // entered, without cell-type conversion.
                        sprSchLA_Sheet1.Cells[7, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AuditorName;
                        sprSchLA_Sheet1.Cells[8, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AuditorMemNo;
                        sprSchLA_Sheet1.Cells[9, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmName;
                        sprSchLA_Sheet1.Cells[10, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmRegNo;
                        sprSchLA_Sheet1.Cells[11, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmPAN;
                        sprSchLA_Sheet1.Cells[12, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmAadhaar;
                        // For example, an AuditDate that parses as 5 March 2024 is written as
                        // "05/03/2024".
                        if (!Information.IsNothing(ITR7.ScheduleLA.AuditDetailsSchLA.AuditDate))
                        {
                            sprSchLA_Sheet1.Cells[13, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.AuditDetailsSchLA.AuditDate), "dd/MM/yyyy");
                        }
                    }
                }

                // SubmissionDate is read only when ReportUs29 is present, and only if it parses as
                // a date.
                if (Information.IsNothing(ITR7.ScheduleLA.ReportUs29) == false)
                {
                    sprSchLA_Sheet1.Cells[14, 2].Value = ITR7.ScheduleLA.ReportUs29;
                    if (Information.IsDate(ITR7.ScheduleLA.SubmissionDate))
                    {
                        sprSchLA_Sheet1.Cells[15, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.SubmissionDate), "yyyy-MM-dd");
                    }
                }


                // The electoral-bond amount in row 17 is tied to the same guard as
                // VoluntaryContribution, so both are written or neither is.
                if (Information.IsNothing(ITR7.ScheduleLA.VoluntaryContribution) == false)
                {
                    sprSchLA_Sheet1.Cells[16, 2].Value = ITR7.ScheduleLA.VoluntaryContribution;
                    sprSchLA_Sheet1.Cells[17, 2].Value = ITR7.ScheduleLA.VoluntaryContributionElecBond;
                }

                // DonExceElectoralBond is set as cell text on its own null check, independent of
                // the contribution guard above.
                if (Information.IsNothing(ITR7.ScheduleLA.DonExceElectoralBond) == false)
                {
                    sprSchLA_Sheet1.Cells[18, 2].Text = ITR7.ScheduleLA.DonExceElectoralBond;
                }

                // Rows 20 to 24 are written whenever ScheduleLA exists, with no per-field null
                // check.
                sprSchLA_Sheet1.Cells[20, 2].Value = ITR7.ScheduleLA.TotVCReceived;
                sprSchLA_Sheet1.Cells[21, 2].Value = ITR7.ScheduleLA.AggregateVCUpto20000;
                sprSchLA_Sheet1.Cells[22, 2].Value = ITR7.ScheduleLA.AggregateVC2000Cash;
                sprSchLA_Sheet1.Cells[23, 2].Value = ITR7.ScheduleLA.AggregateVC2000OtherThanCash;
                sprSchLA_Sheet1.Cells[24, 2].Value = ITR7.ScheduleLA.AggregateVCMoreThan20000;
            }

            // The ET block is independent of LA and runs even when ScheduleLA is null.
            if (Information.IsNothing(ITR7.ScheduleET) == false)
            {
                // Each flag becomes "Yes" only when it is exactly "Y". CompareString treats null
                // as an empty string, so a missing flag shows "No" rather than failing.
                sprSchET_Sheet1.Cells[0, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.BooksOfAccMaintained, "Y", false)==0, "Yes", "No"));
                sprSchET_Sheet1.Cells[1, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.VoluntaryContribution, "Y", false)==0, "Yes", "No"));
                sprSchET_Sheet1.Cells[2, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.RecordsMaintainedWithPAN, "Y", false)==0, "Yes", "No"));
                sprSchET_Sheet1.Cells[3, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.AccountsAudited, "Y", false)==0, "Yes", "No"));
                // A missing or unparseable audit report date leaves row 4 unchanged. Row 5 is
                // still filled below.
                if (Information.IsNothing(ITR7.ScheduleET.AuditReportDate) == false)
                {
                    if (Information.IsDate(ITR7.ScheduleET.AuditReportDate))
                    {
                        sprSchET_Sheet1.Cells[4, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleET.AuditReportDate), "dd/MM/yyyy");
                    }
                }

                sprSchET_Sheet1.Cells[5, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.ReportAsPerRule17CA, "Y", false)==0, "Yes", "No"));
                // The contribution breakdown fills rows 7 to 14 only when
                // VoluntaryContributionDtls is present. These rows are copied as given and not
                // recomputed.
                if (Information.IsNothing(ITR7.ScheduleET.VoluntaryContributionDtls) == false)
                {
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
            }

            // The VC values go into text boxes, so every numeric field is converted to a string
            // before it is assigned.
            if (Information.IsNothing(ITR7.ScheduleVC) == false)
            {
                if (Information.IsNothing(ITR7.ScheduleVC.Local) == false)
                {
                    // Local and Foreign are checked separately, so either group can be filled
                    // while the other keeps its earlier text.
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

                if (Information.IsNothing(ITR7.ScheduleVC.Foreign) == false)
                {
                    {
                        txtFCorpusFundDonationUS80G2b.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonationUS80G2b);
                        txtFCorpusFundDonationOther80G2b.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonationOther80G2b);
                        txtFCorpusFundDonation.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonation);
                        txtFOtherThanCorpusFund.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.OtherThanCorpusFund);
                        txtForeignContriFund.Text = Conversions.ToString(ITR7.ScheduleVC.Foreign.ForeignContribution);
                        // PurposeOfContribution is already text and is assigned without
                        // conversion.
                        txtPurposeOfContribution.Text = ITR7.ScheduleVC.Foreign.PurposeOfContribution;
                    }
                }

                // The four anonymous-donation boxes are written only when AnonymousDonations
                // exists.
                if (Information.IsNothing(ITR7.ScheduleVC.AnonymousDonations) == false)
                {
                    txtAnonymousAggregateInc.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AggregateAnonymousDonations);
                    txtDonationRcvd.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.TotalDonationsReceived);
                    txtDonationChargable.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonations115BBC);
                    txtDonationOther.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonationsOthr115BBC);
                }

                // TotalContribution sits outside the Local, Foreign and anonymous guards, so it is
                // written whenever ScheduleVC exists.
                txtTotalContriFund.Text = Conversions.ToString(ITR7.ScheduleVC.TotalContribution);
            }

            // Calls the anonymous-donation TextChanged handler directly with null sender and
            // arguments, once all sections are loaded. It runs even when ScheduleVC is null.
            txtAnonymousAggregateInc_TextChanged(null, null);
        }

        /// <summary>
        /// Recomputes the 54GA total from column 4 of its grid after any cell change.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
         {
            // Clearing first means Val starts the running sum from 0. Without it, each edit would
            // add onto the previous total.
            txtTotalDeduction54GA.Text = ""; //Initialise
            int rec;
            // If NonEmptyRowCount is 0, the upper bound is -1, the loop does not run, and the
            // total stays an empty string.
            rec = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
            int i;
            var loopTo = rec;
            // The text box is the accumulator: each pass parses it with Val, adds the cell's Val
            // and writes the result back. For example, cells 100, 250 and "abc" give "100", then
            // "350", then "350", because Val of non-numeric text is 0.
            for (i = 0; i <= loopTo; i++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value)));
        }

        /// <summary>
        /// Same summing scheme as the 54GA handler, applied to column 4 of the 54G grid.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";// Initialise
            int rec;
            rec = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
            int i;
            var loopTo = rec;
            for (i = 0; i <= loopTo; i++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54G_Sheet1.Cells[i, 4].Value)));
        }
        /// <summary>
        /// The 54EC grid is summed the same way, but its amount is taken from column 3 instead of
        /// column 4.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
             txtTotalDeduction54EC.Text = ""; // Initialise
            int rec;
            rec = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            int i;
            var loopTo = rec;
            for (i = 0; i <= loopTo; i++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value)));
        }

        /// <summary>
        /// Same scheme again for the 54D grid, summing column 4 into its total box.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            //Initialise
            int rec;
            rec = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
            int i;
            var loopTo = rec;
            for (i = 0; i <= loopTo; i++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54D_Sheet1.Cells[i, 4].Value)));
        }
    }
}
