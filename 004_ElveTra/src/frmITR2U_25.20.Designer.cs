using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing;
using System.Windows.Forms;
using ElveTra.My;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        private void ComputationDetails()
        {
            {
                var withBlock = My.MyProject.Forms.frmComputationDetails;
                withBlock.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
                withBlock.Show();
                withBlock.BringToFront();
                withBlock.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
                if (Conversion.Val(txtHPIncome.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHousePropIncome.Text);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHPIncome.Text);
                }

                withBlock.sprComputationReport_Sheet1.Cells[3, 2].Value = "";
                withBlock.sprComputationReport_Sheet1.Cells[4, 2].Value = "";
                if (Conversion.Val(txtSTCG15Per.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[5, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[5, 2].Value = Conversion.Val(txtSTCG15Per.Text);
                }

                if (Conversion.Val(txtSTCG20Per.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[29, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[29, 2].Value = Conversion.Val(txtSTCG20Per.Text);
                }

                if (Conversion.Val(txtSTCG30Per.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[6, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[6, 2].Value = Conversion.Val(txtSTCG30Per.Text);
                }

                if (Conversion.Val(txtSTCGAppRate.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[7, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[7, 2].Value = Conversion.Val(txtSTCGAppRate.Text);
                }

                if (Conversion.Val(txtLTCG10Per.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[8, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG10Per.Text);
                }

                if (Conversion.Val(txtLTCG125Per.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[30, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[30, 2].Value = Conversion.Val(txtLTCG125Per.Text);
                }

                if (Conversion.Val(txtLTCG20Per.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[9, 2].Value = -Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[9, 2].Value = Conversion.Val(txtLTCG20Per.Text);
                }

                if (Conversion.Val(txtOtherIncome.Text) == 0d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                }
                else
                {
                    withBlock.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
                }

                withBlock.sprComputationReport_Sheet1.Cells[11, 2].Value = Conversion.Val(txtIncSplRate.Text);
                withBlock.sprComputationReport_Sheet1.Cells[12, 2].Value = Conversion.Val(txtRaceHorseIncome.Text) == 0d ? Conversion.Val(txtBalanceRaceHorseIncome.Text) : Conversion.Val(txtRaceHorseIncome.Text);
                withBlock.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtDeductionChapVIA.Text);
                withBlock.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtBalanceTotalIncome.Text);
                withBlock.sprComputationReport_Sheet1.Cells[18, 2].Value = Conversion.Val(txtAgriIncome.Text);
                withBlock.sprComputationReport_Sheet1.Cells[19, 2].Value = "";
                withBlock.sprComputationReport_Sheet1.Cells[20, 2].Value = Conversion.Val(txtLossesOfCrYear.Text);
                withBlock.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtNetTaxLiability.Text);
                withBlock.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
                withBlock.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
                withBlock.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
                withBlock.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
                withBlock.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxesPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
                withBlock.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
                withBlock.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
                if (dtTaxDetails.Rows.Count > 0)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SalIncome"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["HPIncome"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["BussIncome"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpeculationProfit"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["SpecifiedProfit"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG111A"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG30"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCGOther"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG10"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG20"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[29, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["STCG20"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[30, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["LTCG125"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["OthIncome"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(dtTaxDetails.Rows[0]["ClubbingIncome"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["TaxableDividend"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["RaceHorsesProfit"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[18, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AgriIncome"].ToString());
                    withBlock.sprComputationReport_Sheet1.Cells[20, 1].Value = Conversion.Val(txtLossesOfCrYear.Text);
                    withBlock.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TaxAftRelief"].ToString());
                    // TDS To be Shown Net Of TCS
                    {
                        TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo = " + TPITRMod1.intAssesseeNo + " And ay ='" + TPITRMod1.strAY + "' and TDSTCS='TCS'";
                        long tcsAmount = (long)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
                        withBlock.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - tcsAmount;
                        withBlock.sprComputationReport_Sheet1.Cells[23, 1].Value = tcsAmount;
                    }
                    withBlock.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());
                    long selfAssessmentPaid = 0;
                    selfAssessmentPaid = (long)Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString()));
                    TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' AND PaymentType = '140B(1)'";
                    selfAssessmentPaid = (long)Math.Round(selfAssessmentPaid + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
                    {
                        long totalSelfAssessment = (long)Math.Round(selfAssessmentPaid + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString()));
                        withBlock.sprComputationReport_Sheet1.Cells[25, 1].Value = totalSelfAssessment;
                        TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + TPITRMod1.strAY + "'";
                        withBlock.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
                    }
                }

                if (Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[27, 2].Value) < 10d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[27, 1].Value);
                }

                if (Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[28, 2].Value) < 10d)
                {
                    withBlock.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[28, 1].Value);
                }
                short startRow = 0;
                short endRow = (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
                short j = 0;
                short increment = 1;
                for (short j2 = startRow; increment < 0 ? j2 >= endRow : j2 <= endRow; j2 = (short)(j2 + increment))
                {
                    j = j2;
                    if (j == 17)
                    {
                        if (Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20d)
                        {
                            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.LightPink;
                        }
                        else if (Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20d)
                        {
                            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.LightPink;
                        }
                    }
                    else
                    {
                        if (Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[j, 1].Value) != Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[j, 2].Value))
                        {
                            if (j >= 5 & j <= 9)
                            {
                                if (Connect.AmtDiff(Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[j, 1].Value), Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[j, 2].Value)) != 1
                                    && Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[j, 1].Value) != Conversion.Val(withBlock.sprComputationReport_Sheet1.Cells[j, 2].Value))
                                {
                                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.LightPink;
                                }
                            }
                            else
                            {
                                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.LightPink;
                            }
                        }
                    }
                }

                string strMessage = "";
                if (Conversion.Val(txtISchEITotal.Text) > 0d)
                {
                    strMessage = strMessage + "#. Total Exempt Income is Rs." + Conversion.Val(txtISchEITotal.Text).ToString() + "\r\n";
                }

                if (Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text) > 0d)
                {
                    strMessage = strMessage + "#. Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online.";
                }
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMessage;

                string strWarning;
                clsITRValidation objITRVal = new clsITRValidation();
                FarPoint.Win.Spread.SheetView bfCfSheet = sprBfCfLosses_Sheet1;
                strWarning = objITRVal.OldITRAfterDateFile("2", ref bfCfSheet, 8);
                sprBfCfLosses_Sheet1 = bfCfSheet;
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = strMessage + "\r\n" + strWarning;
                if (Operators.CompareString(strWarning, "", false) != 0)
                {
                    TPITRMod1.ShowErrorMessage(strWarning);
                }
            }
        }
    }
}
