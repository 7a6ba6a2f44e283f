/*
 * Copies an already-deserialized ITR-7 JSON object into this form's Spread grids and text boxes,
 * and keeps the capital-gains deduction total boxes in step with their grids. The import fills
 * Schedule PP, then Schedule ET, then Schedule VC, and each block is skipped when its schedule
 * object is absent. It finishes by calling the anonymous-donation text handler so values that
 * depend on the freshly filled boxes are refreshed. Each deduction handler rebuilds its total from
 * scratch on every grid change, so the box always reflects the grid's current contents rather than
 * a running delta.
 */
using System;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Every write targets column 2 of a fixed row in the schedule sheets, so the row numbers
        /// here must match the grid layout built for these sheets. Nested objects are tested with
        /// Information.IsNothing before their members are read.
        /// </summary>
        private void ImportSchedule_LA_ET_VC(ref ITR7_26MainJson.ITR7Json ITR7)
        {
            // SCHEDULE PP

            if (!Information.IsNothing(ITR7.SchedulePP))
            {
                // Raw values go into Value, while dates and names further down go into Text as
                // already-formatted strings.
                sprSchLA_Sheet1.Cells[0, 2].Value = ITR7.SchedulePP.RegisterUS29A;
                sprSchLA_Sheet1.Cells[1, 2].Value = ITR7.SchedulePP.RegisterNum;
                // TryParse is only a guard that checks the string is a readable date; the value is
                // parsed again on the next line for formatting.
                if (!Information.IsNothing(ITR7.SchedulePP.DateRegisterUS29A) & DateTime.TryParse(ITR7.SchedulePP.DateRegisterUS29A, out _))
                {
                    // Dates are re-rendered as day/month/year regardless of how the JSON wrote
                    // them, for example "2023-07-15" becomes "15/07/2023".
                    sprSchLA_Sheet1.Cells[2, 2].Text = DateTime.Parse(ITR7.SchedulePP.DateRegisterUS29A).ToString("dd/MM/yyyy");
                }
                sprSchLA_Sheet1.Cells[25, 2].Value = ITR7.SchedulePP.RecognizedByECI;
                if (DateTime.TryParse(ITR7.SchedulePP.DateOfRecognition, out _))
                {
                    sprSchLA_Sheet1.Cells[26, 2].Text = DateTime.Parse(ITR7.SchedulePP.DateOfRecognition).ToString("dd/MM/yyyy");
                }
                // The audit fields further down are filled only when the books-of-account flag is
                // present.
                if (!Information.IsNothing(ITR7.SchedulePP.BooksOfAccMaintained))
                {
                    sprSchLA_Sheet1.Cells[3, 2].Value = ITR7.SchedulePP.BooksOfAccMaintained;
                    sprSchLA_Sheet1.Cells[4, 2].Value = ITR7.SchedulePP.AccountsAudited;
                    // A null flag is turned into an empty string, so it compares unequal to "Y"
                    // and the audit block is skipped.
                    if ((ITR7.SchedulePP.AccountsAudited ?? "") == ((string)"Y"))
                    {
                        if (!Information.IsNothing(ITR7.SchedulePP.AuditDetailsSchPP.DateOfAudit) & DateTime.TryParse(ITR7.SchedulePP.AuditDetailsSchPP.DateOfAudit, out _))
                        {
                            sprSchLA_Sheet1.Cells[2, 2].Text = DateTime.Parse(ITR7.SchedulePP.AuditDetailsSchPP.DateOfAudit).ToString("dd/MM/yyyy");
                        }
                        sprSchLA_Sheet1.Cells[7, 2].Text = ITR7.SchedulePP.AuditDetailsSchPP.AuditorName;
                        sprSchLA_Sheet1.Cells[8, 2].Text = ITR7.SchedulePP.AuditDetailsSchPP.AuditorMemNo;
                        sprSchLA_Sheet1.Cells[9, 2].Text = ITR7.SchedulePP.AuditDetailsSchPP.AudFrmName;
                        sprSchLA_Sheet1.Cells[10, 2].Text = ITR7.SchedulePP.AuditDetailsSchPP.AudFrmRegNo;
                        sprSchLA_Sheet1.Cells[11, 2].Text = ITR7.SchedulePP.AuditDetailsSchPP.AudFrmPAN;
                        sprSchLA_Sheet1.Cells[12, 2].Text = ITR7.SchedulePP.AuditDetailsSchPP.AudFrmAadhaar;
                        if (!Information.IsNothing(ITR7.SchedulePP.AuditDetailsSchPP.AuditDate))
                        {
                            sprSchLA_Sheet1.Cells[13, 2].Text = DateTime.Parse(ITR7.SchedulePP.AuditDetailsSchPP.AuditDate).ToString("dd/MM/yyyy");
                        }
                    }
                }
                // The submission date is shown only when the report flag itself is present, even
                // if a date exists on its own.
                if (!Information.IsNothing(ITR7.SchedulePP.ReportUs29))
                {
                    sprSchLA_Sheet1.Cells[14, 2].Value = ITR7.SchedulePP.ReportUs29;
                    if (DateTime.TryParse(ITR7.SchedulePP.SubmissionDate, out _))
                    {
                        sprSchLA_Sheet1.Cells[15, 2].Text = DateTime.Parse(ITR7.SchedulePP.SubmissionDate).ToString("dd/MM/yyyy");
                    }
                }

                // The electoral-bond figure is written together with the contribution flag, inside
                // the same presence check.
                if (!Information.IsNothing(ITR7.SchedulePP.VoluntaryContribution))
                {
                    sprSchLA_Sheet1.Cells[16, 2].Value = ITR7.SchedulePP.VoluntaryContribution;
                    sprSchLA_Sheet1.Cells[17, 2].Value = ITR7.SchedulePP.VoluntaryContributionElecBond;
                }
                if (!Information.IsNothing(ITR7.SchedulePP.DonExceElectoralBond))
                {
                    sprSchLA_Sheet1.Cells[18, 2].Text = ITR7.SchedulePP.DonExceElectoralBond;
                }
                // These aggregates are written whenever Schedule PP exists, with no check on each
                // field.
                sprSchLA_Sheet1.Cells[20, 2].Value = ITR7.SchedulePP.TotVCReceived;
                sprSchLA_Sheet1.Cells[21, 2].Value = ITR7.SchedulePP.AggregateVCUpto20000;
                sprSchLA_Sheet1.Cells[22, 2].Value = ITR7.SchedulePP.AggregateVC2000Cash;
                sprSchLA_Sheet1.Cells[23, 2].Value = ITR7.SchedulePP.AggregateVC2000OtherThanCash;
                sprSchLA_Sheet1.Cells[24, 2].Value = ITR7.SchedulePP.AggregateVCMoreThan20000;

            }

            // SCHEDULE ET 


            if (!Information.IsNothing(ITR7.ScheduleET))
            {
                // Each ET flag becomes "Yes" only for an exact "Y". A null, "N" or any other
                // value, including a lowercase "y", shows "No".
                sprSchET_Sheet1.Cells[0, 2].Text = ((ITR7.ScheduleET.BooksOfAccMaintained ?? "") == ((string)"Y")) ? "Yes" : "No";
                sprSchET_Sheet1.Cells[1, 2].Text = ((ITR7.ScheduleET.VoluntaryContribution ?? "") == ((string)"Y")) ? "Yes" : "No";
                sprSchET_Sheet1.Cells[2, 2].Text = ((ITR7.ScheduleET.RecordsMaintainedWithPAN ?? "") == ((string)"Y")) ? "Yes" : "No";
                sprSchET_Sheet1.Cells[3, 2].Text = ((ITR7.ScheduleET.AccountsAudited ?? "") == ((string)"Y")) ? "Yes" : "No";
                // The audit report date is written only when it parses. Otherwise row 4 keeps
                // whatever it held before.
                if (!Information.IsNothing(ITR7.ScheduleET.AuditReportDate) & DateTime.TryParse(ITR7.ScheduleET.AuditReportDate, out _))
                {
                    sprSchET_Sheet1.Cells[4, 2].Text = DateTime.Parse(ITR7.ScheduleET.AuditReportDate).ToString("dd/MM/yyyy");
                }
                sprSchET_Sheet1.Cells[5, 2].Text = ((ITR7.ScheduleET.ReportAsPerRule17CA ?? "") == ((string)"Y")) ? "Yes" : "No";
                // The eight amounts fill rows 7 through 14 in the order the JSON object declares
                // them. None of them is recomputed here, so totals such as Total and
                // ClosingBalance are shown exactly as imported.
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


            // SCHEDULE VC


            if (!Information.IsNothing(ITR7.ScheduleVC))
            {
                // Local, Foreign and AnonymousDonations are filled independently, so any one of
                // them can be missing without affecting the others.
                if (!Information.IsNothing(ITR7.ScheduleVC.Local))
                {
                    // Convert.ToString renders each amount using the current culture's number
                    // format.
                    txtCorpusFundDonation.Text = Convert.ToString(ITR7.ScheduleVC.Local.CorpusFundDonation);
                    txtGrantsReceivedFormGovt.Text = Convert.ToString(ITR7.ScheduleVC.Local.GrantsReceivedFormGovt);
                    txtGrantsReceivedFromCompanie.Text = Convert.ToString(ITR7.ScheduleVC.Local.GrantsReceivedFromCompanie);
                    txtSpecificGrants.Text = Convert.ToString(ITR7.ScheduleVC.Local.OtherSpecificGrants);
                    txtOtherDonation.Text = Convert.ToString(ITR7.ScheduleVC.Local.OtherDonation);
                    txtOthCurpusTotal.Text = Convert.ToString(ITR7.ScheduleVC.Local.TotalOtherThanCorpusFund);
                    txtCorpusFundDonationUS80G2b.Text = Convert.ToString(ITR7.ScheduleVC.Local.CorpusFundDonationUS80G2b);
                    txtCorpusFundDonationOther80G2b.Text = Convert.ToString(ITR7.ScheduleVC.Local.CorpusFundDonationOther80G2b);
                    txtVoluntaryContriFund.Text = Convert.ToString(ITR7.ScheduleVC.Local.VoluntaryContribution);
                }
                if (!Information.IsNothing(ITR7.ScheduleVC.Foreign))
                {
                    txtFCorpusFundDonationUS80G2b.Text = Convert.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonationUS80G2b);
                    txtFCorpusFundDonationOther80G2b.Text = Convert.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonationOther80G2b);
                    txtFCorpusFundDonation.Text = Convert.ToString(ITR7.ScheduleVC.Foreign.CorpusFundDonation);
                    txtFOtherThanCorpusFund.Text = Convert.ToString(ITR7.ScheduleVC.Foreign.OtherThanCorpusFund);
                    txtForeignContriFund.Text = Convert.ToString(ITR7.ScheduleVC.Foreign.ForeignContribution);
                    // The purpose of contribution is already a string, so it is assigned as it is.
                    txtPurposeOfContribution.Text = ITR7.ScheduleVC.Foreign.PurposeOfContribution;
                }
                if (!Information.IsNothing(ITR7.ScheduleVC.AnonymousDonations))
                {
                    txtAnonymousAggregateInc.Text = Convert.ToString(ITR7.ScheduleVC.AnonymousDonations.AggregateAnonymousDonations);
                    txtDonationRcvd.Text = Convert.ToString(ITR7.ScheduleVC.AnonymousDonations.TotalDonationsReceived);
                    txtDonationChargable.Text = Convert.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonations115BBC);
                    txtDonationOther.Text = Convert.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonationsOthr115BBC);
                }
                // The total contribution is written whenever Schedule VC exists, even if all three
                // sub-objects were absent.
                txtTotalContriFund.Text = Convert.ToString(ITR7.ScheduleVC.TotalContribution);
            }

            // The handler is called directly with null sender and arguments after every VC box has
            // been set, so it sees the imported values. It runs even when Schedule VC is missing.
            txtAnonymousAggregateInc_TextChanged(null, null);

        }
        /// <summary>
        /// Sums column 4 over rows 0 to NonEmptyRowCount−1 into the 54GA total. With no rows the
        /// loop does not run and the box stays empty.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Clearing first makes the loop start from zero, because Conversion.Val("") returns 0.
            txtTotalDeduction54GA.Text = "";
            var loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value));
        }

        /// <summary>
        /// Same recomputation as the 54GA handler, for the 54G grid, also summing column 4.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The reset makes each change event rebuild the whole total rather than add to the
            // previous one.
            txtTotalDeduction54G.Text = "";
            var loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 4].Value));
        }

        /// <summary>
        /// The 54EC grid keeps its amount in column 3 instead of column 4, so the column index here
        /// must follow that grid's layout.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // An empty grid leaves this box blank rather than "0".
            txtTotalDeduction54EC.Text = "";
            var loopTo = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
        }

        /// <summary>
        /// Same recomputation for the 54D grid, summing column 4.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The box is rebuilt on every change event, so editing, clearing or deleting a row is
            // reflected in the next total.
            txtTotalDeduction54D.Text = "";
            var loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
            // NonEmptyRowCount bounds the loop, so cells that are read as empty contribute 0
            // through Val.
            for (int i = 0; i <= loopTo; i++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 4].Value));
        }
    }
}
