using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// To Import Details related to Schedule_LA_ET_VC
        /// </summary>
        private void ImportSchedule_LA_ET_VC(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            #region Schedule_LA
            if (!Information.IsNothing(ITR7.ScheduleLA))
            {
                sprSchLA_Sheet1.Cells[0, 2].Value = ITR7.ScheduleLA.RegisterUS29A;
                sprSchLA_Sheet1.Cells[1, 2].Value = ITR7.ScheduleLA.RegisterNum;
                if (!Information.IsNothing(ITR7.ScheduleLA.DateRegisterUS29A))
                {
                    if (Information.IsDate(ITR7.ScheduleLA.DateRegisterUS29A))
                        sprSchLA_Sheet1.Cells[2, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.DateRegisterUS29A), "dd/MM/yyyy");
                }
                sprSchLA_Sheet1.Cells[25, 2].Value = ITR7.ScheduleLA.RecognizedByECI;
                if (Information.IsDate(ITR7.ScheduleLA.DateOfRecognition))
                    sprSchLA_Sheet1.Cells[26, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.DateOfRecognition), "dd/MM/yyyy");
                if (!Information.IsNothing(ITR7.ScheduleLA.BooksOfAccMaintained))
                {
                    sprSchLA_Sheet1.Cells[3, 2].Value = ITR7.ScheduleLA.BooksOfAccMaintained;
                    sprSchLA_Sheet1.Cells[4, 2].Value = ITR7.ScheduleLA.AccountsAudited;
                    if (Operators.CompareString(ITR7.ScheduleLA.AccountsAudited, "Y", false) == 0)
                    {
                        if (!Information.IsNothing(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit))
                        {
                            if (Information.IsDate(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit))
                                sprSchLA_Sheet1.Cells[2, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit), "dd/MM/yyyy");
                        }
                        sprSchLA_Sheet1.Cells[7, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AuditorName;
                        sprSchLA_Sheet1.Cells[8, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AuditorMemNo;
                        sprSchLA_Sheet1.Cells[9, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmName;
                        sprSchLA_Sheet1.Cells[10, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmRegNo;
                        sprSchLA_Sheet1.Cells[11, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmPAN;
                        sprSchLA_Sheet1.Cells[12, 2].Text = ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmAadhaar;
                        if (!Information.IsNothing(ITR7.ScheduleLA.AuditDetailsSchLA.AuditDate))
                            sprSchLA_Sheet1.Cells[13, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.AuditDetailsSchLA.AuditDate), "dd/MM/yyyy");
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleLA.ReportUs29))
                {
                    sprSchLA_Sheet1.Cells[14, 2].Value = ITR7.ScheduleLA.ReportUs29;
                    if (Information.IsDate(ITR7.ScheduleLA.SubmissionDate))
                        sprSchLA_Sheet1.Cells[15, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleLA.SubmissionDate), "dd/MM/yyyy");
                }
                if (!Information.IsNothing(ITR7.ScheduleLA.VoluntaryContribution))
                {
                    sprSchLA_Sheet1.Cells[16, 2].Value = ITR7.ScheduleLA.VoluntaryContribution;
                    sprSchLA_Sheet1.Cells[17, 2].Value = ITR7.ScheduleLA.VoluntaryContributionElecBond;
                }
                if (!Information.IsNothing(ITR7.ScheduleLA.DonExceElectoralBond))
                    sprSchLA_Sheet1.Cells[18, 2].Text = ITR7.ScheduleLA.DonExceElectoralBond;
                sprSchLA_Sheet1.Cells[20, 2].Value = ITR7.ScheduleLA.TotVCReceived;
                sprSchLA_Sheet1.Cells[21, 2].Value = ITR7.ScheduleLA.AggregateVCUpto20000;
                sprSchLA_Sheet1.Cells[22, 2].Value = ITR7.ScheduleLA.AggregateVC2000Cash;
                sprSchLA_Sheet1.Cells[23, 2].Value = ITR7.ScheduleLA.AggregateVC2000OtherThanCash;
                sprSchLA_Sheet1.Cells[24, 2].Value = ITR7.ScheduleLA.AggregateVCMoreThan20000;
            }
            #endregion
            #region ScheduleEt
            if (!Information.IsNothing(ITR7.ScheduleET))
            {
                sprSchET_Sheet1.Cells[0, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.BooksOfAccMaintained, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[1, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.VoluntaryContribution, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[2, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.RecordsMaintainedWithPAN, "Y", false) == 0, "Yes", "No"));
                sprSchET_Sheet1.Cells[3, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.AccountsAudited, "Y", false) == 0, "Yes", "No"));
                if (!Information.IsNothing(ITR7.ScheduleET.AuditReportDate))
                {
                    if (Information.IsDate(ITR7.ScheduleET.AuditReportDate))
                        sprSchET_Sheet1.Cells[4, 2].Text = Strings.Format(Conversions.ToDate(ITR7.ScheduleET.AuditReportDate), "dd/MM/yyyy");

                }
                sprSchET_Sheet1.Cells[5, 2].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.ScheduleET.ReportAsPerRule17CA, "Y", false) == 0, "Yes", "No"));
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
            #endregion
            #region Schedule VC
            if (!Information.IsNothing(ITR7.ScheduleVC))
            {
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
                    txtPurposeOfContribution.Text = ITR7.ScheduleVC.Foreign.PurposeOfContribution;
                }
                if (!Information.IsNothing(ITR7.ScheduleVC.AnonymousDonations))
                {
                    txtAnonymousAggregateInc.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AggregateAnonymousDonations);
                    txtDonationRcvd.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.TotalDonationsReceived);
                    txtDonationChargable.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonations115BBC);
                    txtDonationOther.Text = Conversions.ToString(ITR7.ScheduleVC.AnonymousDonations.AnonymousDonationsOthr115BBC);
                }
                txtTotalContriFund.Text = Conversions.ToString(ITR7.ScheduleVC.TotalContribution);
            }
            #endregion
            txtAnonymousAggregateInc_TextChanged(null, null);
        }

        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            int i;
            var loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value));
        }

        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            int i;
            var loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 4].Value));
        }

        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            int i;
            var loopTo = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
        }

        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            int i;
            var loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 4].Value));
        }
    }
}
