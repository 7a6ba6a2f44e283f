using System;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
namespace ElveTra;

public partial class frmITR7U_25 : Form
{

    private void sprSchIA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprSchIA_Sheet1.RowCount++;
        }
    }

    private void sprSchIA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTotIA.Text = "";

        for (short loopTo = checked((short)(sprSchIA_Sheet1.NonEmptyRowCount - 1)), i = 0; i <= loopTo; i = checked((short)unchecked(i + 1)))
        {
            sprSchIA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprSchIA_Sheet1.Cells[i, 1].Value) + Conversion.Val(sprSchIA_Sheet1.Cells[i, 2].Value) + Conversion.Val(sprSchIA_Sheet1.Cells[i, 3].Value) + Conversion.Val(sprSchIA_Sheet1.Cells[i, 4].Value);
            txtTotIA.Text = Conversions.ToString(Conversion.Val(txtTotIA.Text) + Conversion.Val(sprSchIA_Sheet1.Cells[i, 5].Value));
        }
    }

    private void sprSchDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprSchDA_Sheet1.RowCount++;
        }
    }

    private void sprSchDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTotDA.Text = "";

        for (short loopTo = checked((short)(sprSchDA_Sheet1.NonEmptyRowCount - 1)), i = 0; i <= loopTo; i = checked((short)unchecked(i + 1)))
        {
            sprSchDA_Sheet1.Cells[i, 6].Value = Conversion.Val(sprSchDA_Sheet1.Cells[i, 1].Value) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 2].Value) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 3].Value) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 4].Value) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 5].Value);
            txtTotDA.Text = Conversions.ToString(Conversion.Val(txtTotDA.Text) + Conversion.Val(sprSchDA_Sheet1.Cells[i, 6].Value));
        }
    }

    private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprVDA_Sheet1.RowCount++;
        }
    }

    private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTotalVDABP.Text = "";
        txtTotalVDACG.Text = "";

        unchecked
        {
            for (int i1 = sprVDA_Sheet1.NonEmptyRowCount - 1, i = 0; i <= i1; i++)
            {
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
                if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0.0)
                {
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;
                }

                if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI:Business Income", TextCompare: false) == 0)
                {
                    txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
                else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG:Capital Gain", TextCompare: false) == 0)
                {
                    txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                }
            }
        }

        txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
    }
    private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", TextCompare: false) == 0)
        {
            sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.FromArgb(224, 224, 224);
            sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
            sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
        }
        else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", TextCompare: false) == 0)
        {
            sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
            sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
            sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
        }
        else
        {
            sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.White;
            sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.White;
            sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
            sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.White;
            sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
            sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
            sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.White;
        }

    }

    private void txtTotalCG_TextChanged(object sender, EventArgs e)
    {
        txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
    }

    private void txtCGC2_TextChanged(object sender, EventArgs e)
    {
        txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        txtpartB1CGd.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0.0 | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0.0)
        {
            txtPartB2CGd.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }

        if (Operators.CompareString(cbo22provisionFlag.Text, "Yes", TextCompare: false) == 0)
        {
            txtPartB37iiid.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
            txtPartB37iiie.Text = Conversions.ToString(Conversion.Val(txtPartB37iiic.Text) + Conversion.Val(txtPartB37iiid.Text));
        }
    }

    private void SprScheduleR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        SprScheduleR_Sheet1.Cells[5, 1].Value = Conversion.Val(SprScheduleR_Sheet1.Cells[0, 1].Value) + Conversion.Val(SprScheduleR_Sheet1.Cells[1, 1].Value);
        SprScheduleR_Sheet1.Cells[5, 2].Value = Conversion.Val(SprScheduleR_Sheet1.Cells[0, 2].Value) + Conversion.Val(SprScheduleR_Sheet1.Cells[1, 2].Value);
        SprScheduleR_Sheet1.Cells[5, 3].Value = Conversion.Val(SprScheduleR_Sheet1.Cells[0, 3].Value) + Conversion.Val(SprScheduleR_Sheet1.Cells[1, 3].Value);
    }

    private void SprScheduleR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            SprScheduleR_Sheet1.RowCount++;
        }
    }

    private void spr115BBI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        spr115BBI_Sheet1.Cells[6, 1].Value = Conversion.Val(spr115BBI_Sheet1.Cells[0, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[1, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[2, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[3, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[4, 1].Value) + Conversion.Val(spr115BBI_Sheet1.Cells[5, 1].Value);
        txtIncomeChargeable11B.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[6, 1].Value)));
        if (Operators.CompareString(cbo22provisionFlag.Text, "yes", TextCompare: false) == 0)
        {
            txtPartB34i.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[6, 1].Value)));
            txtPartB312.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[6, 1].Value)));
        }
    }
    private void txtVolContribution_TextChanged(object sender, EventArgs e)
    {
        txtCorpusNotExemption.Text = Conversions.ToString(Conversion.Val(txtVolContribution.Text) + Conversion.Val(txtPreYrAggrIncome.Text) - Conversion.Val(txtAmtExemption11C.Text) - Conversion.Val(txtschA_A1AaDifference.Text));
        if (Conversion.Val(txtCorpusNotExemption.Text) < 0.0)
        {
            txtCorpusNotExemption.Text = Conversions.ToString(0);
        }
    }

    private void sprAmtAccumulatedDetail_Enter(object sender, EventArgs e)
    {
    }

    private void sprAmtAccumulatedDetail_Leave(object sender, EventArgs e)
    {

    }

    private void txtPartB2CGe_TextChanged(object sender, EventArgs e)
    {
        txtPartB2CGe.Text = Conversions.ToString(Conversion.Val(txtPartB2CGd.Text) + Conversion.Val(txtT2CG.Text));
    }

    private void txtPartB1CGe_TextChanged(object sender, EventArgs e)
    {
        txtPartB1CGe.Text = Conversions.ToString(Conversion.Val(txtTotalCapGain.Text) + Conversion.Val(txtpartB1CGd.Text));
    }

    private void GenerateScheduleSH(ref ITR7U_25MainJson.ITR7Json ITR7)
    {
        if (sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount > 0 | sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0 | sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.ScheduleSH = new ITR7U_25MainJson.ITR7Json.ScheduleSHJson();
            ITR7.ScheduleSH.ShrhldngUnlistedCompany = new ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson();

            ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new List<ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson>();
            {
                frmITR7U_25 withBlock = this;
                int loopTo = checked(sprDtlsSHEndPreviousYearUC_Sheet1.NonEmptyRowCount - 1);
                withBlock.i = 0;
                while (i <= loopTo)
                {
                    var temp = new ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson();
                    temp.ShareholderName = Strings.Trim(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text);
                    temp.ResidentialStatus = Conversions.ToString(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value);
                    temp.ShareType = Conversions.ToString(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value);
                    temp.PAN = Strings.Trim(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text);
                    if (Information.IsDate(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text))
                    {
                        temp.AcquisitionDate = Strings.Format(Conversions.ToDate(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd");
                    }

                    temp.NumberOfSharesHeld = checked((long)Math.Round(Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value)));
                    temp.FaceValuePerShare = checked((long)Math.Round(Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value)));
                    temp.IssuePricePerShare = checked((long)Math.Round(Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value)));
                    temp.AmountReceived = checked((long)Math.Round(Conversion.Val(sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value)));
                    ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(temp);

                    i = checked(i + 1);
                }
            }

            if (sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new List<ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson>();
                {
                    frmITR7U_25 withBlock = this;
                    int loopTo1 = checked(sprDtlsEquityShareEndPrvYr_Sheet1.NonEmptyRowCount - 1);
                    withBlock.i = 0;
                    while (i <= loopTo1)
                    {
                        var temp = new ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson();
                        temp.ApplicantName = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text);
                        temp.ResidentialStatus = Conversions.ToString(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value);
                        temp.ShareType = Conversions.ToString(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value);
                        if (Operators.ConditionalCompareObjectEqual(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value, "OT", TextCompare: false))
                        {
                            temp.ShareTypeOthers = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text);
                        }

                        temp.PAN = Strings.Trim(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text);
                        if (Information.IsDate(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text))
                        {
                            temp.ApplicationDate = Strings.Format(Conversions.ToDate(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text), "yyyy-MM-dd");
                        }

                        temp.NumberOfSharesApplied = checked((long)Math.Round(Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Value)));
                        temp.ApplicationMoneyReceived = checked((long)Math.Round(Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Value)));
                        temp.FaceValuePerShare = checked((long)Math.Round(Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Value)));
                        temp.ProposedIssuePrice = checked((long)Math.Round(Conversion.Val(sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 10].Value)));
                        ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(temp);

                        i = checked(i + 1);
                    }
                }
            }

            if (sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new List<ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson>();
                {
                    frmITR7U_25 withBlock = this;
                    int loopTo2 = checked(sprSHDtlsAnyTimePrevYearUC_Sheet1.NonEmptyRowCount - 1);
                    withBlock.i = 0;
                    while (i <= loopTo2)
                    {
                        var temp = new ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson();
                        temp.ShareholderName = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text);
                        temp.ResidentialStatus = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value);
                        temp.ShareType = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value);
                        temp.PAN = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text);
                        temp.NumberOfSharesHeld = checked((long)Math.Round(Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Value)));
                        temp.FaceValuePerShare = checked((long)Math.Round(Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Value)));
                        temp.IssuePricePerShare = checked((long)Math.Round(Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Value)));
                        temp.AmountReceived = checked((long)Math.Round(Conversion.Val(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Value)));
                        if (Information.IsDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text))
                        {
                            temp.AcquisitionDate = Strings.Format(Conversions.ToDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text), "yyyy-MM-dd");
                        }

                        if (Information.IsDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text))
                        {
                            temp.CeaseShareholderDate = Strings.Format(Conversions.ToDate(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text), "yyyy-MM-dd");
                        }

                        temp.CessationMode = Conversions.ToString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Value);
                        if (Operators.CompareString(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text, "", TextCompare: false) != 0)
                        {
                            temp.NewShareholderPAN = Strings.Trim(sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text);
                        }

                        ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(temp);

                        i = checked(i + 1);
                    }
                }
            }
        }
    }
}
