using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {

        private void GenerateSchedule_LA_ET_VC(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            if (Operators.CompareString(cboSecExemptionClaimed.Text, "13A:Section 13A", false) == 0 && Operators.CompareString(sprSchLA_Sheet1.Cells[0, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[3, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[4, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[14, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[16, 2].Text, "", false) != 0 | Operators.CompareString(sprSchLA_Sheet1.Cells[17, 2].Text, "", false) != 0)
            {
                ITR7.ScheduleLA = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleLAJson();
                ITR7.ScheduleLA.RegisterUS29A = Conversions.ToString(sprSchLA_Sheet1.Cells[0, 2].Value);
                ITR7.ScheduleLA.RegisterNum = sprSchLA_Sheet1.Cells[1, 2].Text;
                if (Information.IsDate(sprSchLA_Sheet1.Cells[2, 2].Text))
                {
                    ITR7.ScheduleLA.DateRegisterUS29A = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[2, 2].Text), "yyyy-MM-dd");
                }

                if (Operators.CompareString(sprSchLA_Sheet1.Cells[25, 2].Text, "Yes", false) == 0)
                {
                    ITR7.ScheduleLA.RecognizedByECI = Conversions.ToString(sprSchLA_Sheet1.Cells[25, 2].Value);
                }

                if (Information.IsDate(sprSchLA_Sheet1.Cells[26, 2].Text))
                {
                    ITR7.ScheduleLA.DateOfRecognition = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[26, 2].Text), "yyyy-MM-dd");
                }

                if (Operators.CompareString(sprSchLA_Sheet1.Cells[3, 2].Text, "Yes", false) == 0)
                {
                    ITR7.ScheduleLA.BooksOfAccMaintained = Conversions.ToString(sprSchLA_Sheet1.Cells[3, 2].Value);
                    ITR7.ScheduleLA.AccountsAudited = Conversions.ToString(sprSchLA_Sheet1.Cells[4, 2].Value);
                    if (Operators.ConditionalCompareObjectEqual(sprSchLA_Sheet1.Cells[4, 2].Value, "Y", false))
                    {
                        ITR7.ScheduleLA.AuditDetailsSchLA = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleLAJson.AuditDetailsSchLAJson();
                        if (Information.IsDate(sprSchLA_Sheet1.Cells[2, 2].Text))
                        {
                            ITR7.ScheduleLA.AuditDetailsSchLA.DateOfAudit = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[2, 2].Text), "yyyy-MM-dd");
                        }

                        ITR7.ScheduleLA.AuditDetailsSchLA.AuditorName = sprSchLA_Sheet1.Cells[7, 2].Text;
                        ITR7.ScheduleLA.AuditDetailsSchLA.AuditorMemNo = sprSchLA_Sheet1.Cells[8, 2].Text;
                        ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmName = sprSchLA_Sheet1.Cells[9, 2].Text;
                        ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmRegNo = sprSchLA_Sheet1.Cells[10, 2].Text;
                        ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmPAN = sprSchLA_Sheet1.Cells[11, 2].Text;
                        ITR7.ScheduleLA.AuditDetailsSchLA.AudFrmAadhaar = sprSchLA_Sheet1.Cells[12, 2].Text;
                        if (Information.IsDate(sprSchLA_Sheet1.Cells[13, 2].Text))
                        {
                            ITR7.ScheduleLA.AuditDetailsSchLA.AuditDate = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[13, 2].Text), "yyyy-MM-dd");
                        }
                    }
                }

                if (Operators.CompareString(sprSchLA_Sheet1.Cells[14, 2].Text, "", false) != 0)
                {
                    ITR7.ScheduleLA.ReportUs29 = Conversions.ToString(sprSchLA_Sheet1.Cells[14, 2].Value);
                    if (Information.IsDate(sprSchLA_Sheet1.Cells[15, 2].Text))
                    {
                        ITR7.ScheduleLA.SubmissionDate = Strings.Format(Conversions.ToDate(sprSchLA_Sheet1.Cells[15, 2].Text), "yyyy-MM-dd");
                    }
                }

                if (Operators.CompareString(sprSchLA_Sheet1.Cells[16, 2].Text, "", false) != 0)
                {
                    ITR7.ScheduleLA.VoluntaryContribution = Conversions.ToString(sprSchLA_Sheet1.Cells[16, 2].Value);
                    ITR7.ScheduleLA.VoluntaryContributionElecBond = Conversions.ToString(sprSchLA_Sheet1.Cells[17, 2].Value);
                }

                if (Operators.CompareString(sprSchLA_Sheet1.Cells[18, 2].Text, "", false) != 0)
                {
                    ITR7.ScheduleLA.DonExceElectoralBond = Conversions.ToString(sprSchLA_Sheet1.Cells[18, 2].Value);
                }

                ITR7.ScheduleLA.TotVCReceived = checked((long)Math.Round(Conversion.Val(sprSchLA_Sheet1.Cells[19, 2].Value)));
                ITR7.ScheduleLA.AggregateVCUpto20000 = checked((long)Math.Round(Conversion.Val(sprSchLA_Sheet1.Cells[20, 2].Value)));
                ITR7.ScheduleLA.AggregateVC2000Cash = checked((long)Math.Round(Conversion.Val(sprSchLA_Sheet1.Cells[21, 2].Value)));
                ITR7.ScheduleLA.AggregateVC2000OtherThanCash = checked((long)Math.Round(Conversion.Val(sprSchLA_Sheet1.Cells[22, 2].Value)));
                ITR7.ScheduleLA.AggregateVCMoreThan20000 = checked((long)Math.Round(Conversion.Val(sprSchLA_Sheet1.Cells[23, 2].Value)));
            }

            if (Operators.CompareString(cboSecExemptionClaimed.Text, "13B:Section 13B", false) == 0 && Operators.CompareString(sprSchET_Sheet1.Cells[9, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[3, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[2, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[0, 2].Text, "", false) != 0 | Operators.CompareString(sprSchET_Sheet1.Cells[1, 2].Text, "", false) != 0 | Conversion.Val(sprSchET_Sheet1.Cells[9, 2].Value) > 0d | Conversion.Val(sprSchET_Sheet1.Cells[12, 2].Value) > 0d | Conversion.Val(sprSchET_Sheet1.Cells[13, 2].Value) > 0d)
            {
                ITR7.ScheduleET = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleETJson();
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

                ITR7.ScheduleET.VoluntaryContributionDtls = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleETJson.VoluntaryContributionDtlsJson();
                ITR7.ScheduleET.VoluntaryContributionDtls.OpeningBalance = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[7, 2].Value)));
                ITR7.ScheduleET.VoluntaryContributionDtls.VoluntaryContributionDuringYr = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[8, 2].Value)));
                ITR7.ScheduleET.VoluntaryContributionDtls.TotalAfterVoluntaryContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[9, 2].Value)));
                ITR7.ScheduleET.VoluntaryContributionDtls.AmtDistToPoliticalParties = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[10, 2].Value)));
                ITR7.ScheduleET.VoluntaryContributionDtls.AmtSpentOnManagingAffairs = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[11, 2].Value)));
                ITR7.ScheduleET.VoluntaryContributionDtls.Total = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[12, 2].Value)));
                ITR7.ScheduleET.VoluntaryContributionDtls.TotAmtExeUndSec13B = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[13, 2].Value)));
                ITR7.ScheduleET.VoluntaryContributionDtls.ClosingBalance = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[14, 2].Value)));
            }

            ITR7.ScheduleVC = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleVCJson();
            ITR7.ScheduleVC.Local = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleVCJson.LocalJson();
            ITR7.ScheduleVC.Local.CorpusFundDonation = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtCorpusFundDonation.Text)));
            ITR7.ScheduleVC.Local.CorpusFundDonationUS80G2b = checked((long)Math.Round(Conversion.Val(txtCorpusFundDonationUS80G2b.Text)));
            ITR7.ScheduleVC.Local.CorpusFundDonationOther80G2b = checked((long)Math.Round(Conversion.Val(txtCorpusFundDonationOther80G2b.Text)));
            ITR7.ScheduleVC.Local.GrantsReceivedFormGovt = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtGrantsReceivedFormGovt.Text)));
            ITR7.ScheduleVC.Local.GrantsReceivedFromCompanie = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtGrantsReceivedFromCompanie.Text)));
            ITR7.ScheduleVC.Local.OtherSpecificGrants = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtSpecificGrants.Text)));
            ITR7.ScheduleVC.Local.OtherDonation = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtOtherDonation.Text)));
            ITR7.ScheduleVC.Local.TotalOtherThanCorpusFund = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtOthCurpusTotal.Text)));
            ITR7.ScheduleVC.Local.VoluntaryContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtVoluntaryContriFund.Text)));
            ITR7.ScheduleVC.Foreign = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleVCJson.ForeignJson();
            ITR7.ScheduleVC.Foreign.CorpusFundDonation = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtFCorpusFundDonation.Text)));
            ITR7.ScheduleVC.Foreign.CorpusFundDonationUS80G2b = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtFCorpusFundDonationUS80G2b.Text)));
            ITR7.ScheduleVC.Foreign.CorpusFundDonationOther80G2b = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtFCorpusFundDonationOther80G2b.Text)));
            ITR7.ScheduleVC.Foreign.OtherThanCorpusFund = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtFOtherThanCorpusFund.Text)));
            ITR7.ScheduleVC.Foreign.ForeignContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtForeignContriFund.Text)));
            ITR7.ScheduleVC.Foreign.PurposeOfContribution = txtPurposeOfContribution.Text;
            ITR7.ScheduleVC.TotalContribution = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtTotalContriFund.Text)));
            ITR7.ScheduleVC.AnonymousDonations = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleVCJson.AnonymousDonationsJson();
            ITR7.ScheduleVC.AnonymousDonations.AggregateAnonymousDonations = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtAnonymousAggregateInc.Text)));
            ITR7.ScheduleVC.AnonymousDonations.TotalDonationsReceived = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtDonationRcvd.Text)));
            ITR7.ScheduleVC.AnonymousDonations.AnonymousDonations115BBC = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtDonationChargable.Text)));
            ITR7.ScheduleVC.AnonymousDonations.AnonymousDonationsOthr115BBC = Conversions.ToLong(Conversions.ToString(Conversion.Val(txtDonationOther.Text)));
        }

        private void GenerateSchedule_AI_ER_EC(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            ITR7.ScheduleAI = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAIJson();
            ITR7.ScheduleAI.RecptMainObj = checked((long)Math.Round(Conversion.Val(txtSchAIMainObject.Text)));
            ITR7.ScheduleAI.RecptsIncidentalObj = checked((long)Math.Round(Conversion.Val(txtSchAIIncidental.Text)));
            ITR7.ScheduleAI.Rent = checked((long)Math.Round(Conversion.Val(txtSchAIRent.Text)));
            ITR7.ScheduleAI.Commission = checked((long)Math.Round(Conversion.Val(txtSchAICommission.Text)));
            ITR7.ScheduleAI.DividendIncome = checked((long)Math.Round(Conversion.Val(txtSchAIDivident.Text)));
            ITR7.ScheduleAI.InterestIncome = checked((long)Math.Round(Conversion.Val(txtSchAIInterest.Text)));
            ITR7.ScheduleAI.AgricultureIncome = checked((long)Math.Round(Conversion.Val(txtSchAIAgri.Text)));
            ITR7.ScheduleAI.NetConsdrnTrnsfrCapAsst = checked((long)Math.Round(Conversion.Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)));
            if (dtAI_OthInc.Rows.Count > 0)
            {
                ITR7.ScheduleAI.OthersInc = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAIJson.OthersIncJson();
                ITR7.ScheduleAI.OthersInc.OthersIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson>();
                var loopTo = dtAI_OthInc.Rows.Count - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var TmpOtherIncomeDet = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleAIJson.OthersIncJson.OthersIncDtlsJson();
                    TmpOtherIncomeDet.OthNatOfInc = Strings.Trim(dtAI_OthInc.Rows[i]["Col1"].ToString());
                    TmpOtherIncomeDet.OthAmount = checked((long)Math.Round(Conversion.Val(dtAI_OthInc.Rows[i]["Col2"].ToString())));
                    ITR7.ScheduleAI.OthersInc.OthersIncDtls.Add(TmpOtherIncomeDet);
                }
            }

            ITR7.ScheduleAI.TotalofOtherIncomes = checked((long)Math.Round(Conversion.Val(txtSchAIOthers.Text)));
            ITR7.ScheduleAI.PassThroughIncome = checked((long)Math.Round(Conversion.Val(txtPassThroughIncome.Text)));
            ITR7.ScheduleAI.TotalofAggregateIncomes = checked((long)Math.Round(Conversion.Val(txtSchAITotal.Text)));
        }
    }
}
