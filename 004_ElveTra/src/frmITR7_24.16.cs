/*
 * Copies the LA, ET and VC schedule sections of a deserialized ITR7 object into this form's
 * spreadsheet cells and text boxes, and keeps the capital-gains deduction totals in step with
 * their grids. ImportSchedule_LA_ET_VC tests each schedule, and most nested sub-objects, with
 * Information.IsNothing before reading it. A section that is absent therefore leaves whatever the
 * form already showed. The four Change handlers share one running-sum pattern: clear the total
 * box, then fold one column of every row up to NonEmptyRowCount into it through Conversion.Val.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR7_24MainJson;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        #region ImportSchedule_LA_ET_VC

        /// <summary>
        /// ITR7 is only read here and never reassigned. Each schedule block is independent, so any
        /// mix of present and absent schedules imports whatever is available.
        /// </summary>
        private void ImportSchedule_LA_ET_VC(ref ITR7Json ITR7)
        {
            // Schedule  LA
            if (!Information.IsNothing(ITR7.ScheduleLA))
            {
                sprSchLA_Sheet1.Cells[0, 2].Value = ITR7.ScheduleLA.RegisterUS29A;
                sprSchLA_Sheet1.Cells[1, 2].Value = ITR7.ScheduleLA.RegisterNum;
                // The date is formatted only when it is non-null and IsDate accepts it. Otherwise
                // cell [2,2] keeps its previous text rather than being cleared.
                if (!Information.IsNothing(ITR7.ScheduleLA.DateRegisterUS29A) && Information.IsDate(ITR7.ScheduleLA.DateRegisterUS29A))
                {
                    sprSchLA_Sheet1.Cells[2, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.DateRegisterUS29A), "dd/MM/yyyy");
                }

                sprSchLA_Sheet1.Cells[25, 2].Value = ITR7.ScheduleLA.RecognizedByECI;
                // IsDate returns False for Nothing, so this single test also skips a missing
                // recognition date.
                if (Information.IsDate(ITR7.ScheduleLA.DateOfRecognition))
                {
                    sprSchLA_Sheet1.Cells[26, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.DateOfRecognition), "dd/MM/yyyy");
                }

                // AccountsAudited and the auditor details are written only when
                // BooksOfAccMaintained is present. A file that carries audit data without that
                // flag shows no audit rows.
                if (!Information.IsNothing(ITR7.ScheduleLA.BooksOfAccMaintained))
                {
                    sprSchLA_Sheet1.Cells[3, 2].Value = ITR7.ScheduleLA.BooksOfAccMaintained;
                    sprSchLA_Sheet1.Cells[4, 2].Value = ITR7.ScheduleLA.AccountsAudited;
                    // CompareString with textCompare false is a binary, case-sensitive comparison.
                    // Only an exact "Y" unlocks the auditor rows; "y" or "Yes" skips them.
                    if (Operators.CompareString(ITR7.ScheduleLA.AccountsAudited, "Y", false) == 0)
                    {
                        if (!Information.IsNothing(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit) && Information.IsDate(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit))
                        {
                            sprSchLA_Sheet1.Cells[2, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit), "dd/MM/yyyy");
                        }

                        // Auditor rows 7 to 12 are assigned as text exactly as they arrive, with
                        // no formatting or validation.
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

                if (!Information.IsNothing(ITR7.ScheduleLA.ReportUs29))
                {
                    // The submission date is written only inside the ReportUs29 branch. A date
                    // without a report flag is not imported.
                    sprSchLA_Sheet1.Cells[14, 2].Value = ITR7.ScheduleLA.ReportUs29;
                    if (Information.IsDate(ITR7.ScheduleLA.SubmissionDate))
                    {
                        // This cell is filled in year-month-day order, so anything that reads cell
                        // [15,2] back must parse it in that order.
                        sprSchLA_Sheet1.Cells[15, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.SubmissionDate), "yyyy-MM-dd");
                    }
                }

                if (!Information.IsNothing(ITR7.ScheduleLA.VoluntaryContribution))
                {
                    // The electoral-bond contribution is tied to the same null check as
                    // VoluntaryContribution. It is skipped when that field is absent, even if it
                    // has its own value.
                    sprSchLA_Sheet1.Cells[16, 2].Value = ITR7.ScheduleLA.VoluntaryContribution;
                    sprSchLA_Sheet1.Cells[17, 2].Value = ITR7.ScheduleLA.VoluntaryContributionElecBond;
                }

                if (!Information.IsNothing(ITR7.ScheduleLA.DonExceElectoralBond))
                {
                    sprSchLA_Sheet1.Cells[18, 2].Text = ITR7.ScheduleLA.DonExceElectoralBond;
                }

                // The aggregate contribution rows 20 to 24 are written whenever ScheduleLA exists,
                // with no per-field check.
                sprSchLA_Sheet1.Cells[20, 2].Value = ITR7.ScheduleLA.TotVCReceived;
                sprSchLA_Sheet1.Cells[21, 2].Value = ITR7.ScheduleLA.AggregateVCUpto20000;
                sprSchLA_Sheet1.Cells[22, 2].Value = ITR7.ScheduleLA.AggregateVC2000Cash;
                sprSchLA_Sheet1.Cells[23, 2].Value = ITR7.ScheduleLA.AggregateVC2000OtherThanCash;
                sprSchLA_Sheet1.Cells[24, 2].Value = ITR7.ScheduleLA.AggregateVCMoreThan20000;
            }
            // End

            // SCHEDULE ET    
            if (!Information.IsNothing(ITR7.ScheduleET))
            {
                // Each Yes/No flag is mapped by exact comparison with "Y". CompareString treats
                // Nothing as an empty string, so a missing flag shows "No" rather than failing.
                sprSchET_Sheet1.Cells[0, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.BooksOfAccMaintained, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[1, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.VoluntaryContribution, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[2, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.RecordsMaintainedWithPAN, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[3, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.AccountsAudited, "Y", false) == 0, "Yes", "No"));
                // Same rule as the LA dates: the cell is formatted only for a non-null value that
                // parses as a date, otherwise it is left untouched.
                if (!Information.IsNothing(ITR7.ScheduleET.AuditReportDate) && Information.IsDate(ITR7.ScheduleET.AuditReportDate))
                {
                    sprSchET_Sheet1.Cells[4, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleET.AuditReportDate), "dd/MM/yyyy");
                }

                sprSchET_Sheet1.Cells[5, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.ReportAsPerRule17CA, "Y", false) == 0, "Yes", "No"));
                if (!Information.IsNothing(ITR7.ScheduleET.VoluntaryContributionDtls))
                {
                    // The contribution details fill rows 7 to 14 in order, from opening balance to
                    // closing balance. Row 6 is not written by this import.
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
            // End

            // Schedule VC
            if (!Information.IsNothing(ITR7.ScheduleVC))
            {
                if (!Information.IsNothing(ITR7.ScheduleVC.Local))
                {
                    // Each amount is converted to text for a plain TextBox. Any validation or
                    // recalculation depends on handlers attached to these boxes.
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
                    // PurposeOfContribution is already a string and is assigned without
                    // conversion.
                    txtPurposeOfContribution.Text = ITR7.ScheduleVC.Foreign.PurposeOfContribution;
                }

                if (!Information.IsNothing(ITR7.ScheduleVC.AnonymousDonations))
                {
                    txtAnonymousAggregateInc.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AggregateAnonymousDonations);
                    txtDonationRcvd.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.TotalDonationsReceived);
                    txtDonationChargable.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonations115BBC);
                    txtDonationOther.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonationsOthr115BBC);
                }

                // TotalContribution is copied from the JSON as-is rather than summed from the
                // fields above. It is written whenever ScheduleVC exists, even if Local and
                // Foreign are both absent.
                txtTotalContriFund.Text = Conversions.ToString(ITR7.ScheduleVC.TotalContribution);
            }

            // This sits outside the ScheduleVC check, so the aggregate handler runs on every
            // import. It is invoked directly with null sender and arguments.
            txtAnonymousAggregateInc_TextChanged(null, null);
            // End
        }
        #endregion


        // Sec 54GA 
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Clearing the box makes the first Val read 0. Without it, the old total would be
            // added into the new one.
            txtTotalDeduction54GA.Text = "";
            {
                // Rows 0 to NonEmptyRowCount - 1 are visited. When the grid is empty, the count is
                // 0, the loop never runs and the box stays blank.
                int forEndVariable = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
                // The running total is kept as text and re-parsed on every row. With 100 and 250
                // in column 4 the box reads "100", then "350". Val stops at the first non-numeric
                // character, so "12abc" adds 12.
                for (int i = 0; i <= forEndVariable; i++)
                    txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value));
            }
        }
        // End

        // Sec 54G 
        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Same pattern as the 54GA handler: start from an empty box so the sum begins at zero.
            txtTotalDeduction54G.Text = "";
            {
                int forEndVariable = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
                // Sums column 4, like 54GA and 54D, and re-parses the accumulated text each row.
                for (int i = 0; i <= forEndVariable; i++)
                    txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 4].Value));
            }
        }
        // End

        // Sec 54EC
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Reset before summing so repeated Change events do not stack earlier totals.
            txtTotalDeduction54EC.Text = "";
            {
                int forEndVariable = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
                // Unlike the other three handlers, 54EC sums column 3. Changing the grid's column
                // layout must keep this index in step.
                for (int i = 0; i <= forEndVariable; i++)
                    txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
            }
        }
        // End

        // Sec 54D
        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Cleared first so the loop's initial Val reads zero.
            txtTotalDeduction54D.Text = "";
            {
                int forEndVariable = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
                // Sums column 4 over the non-empty rows. Each Change event rebuilds the whole
                // total, not just the edited cell.
                for (int i = 0; i <= forEndVariable; i++)
                    txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 4].Value));
            }
        }
        // End
    }
}
