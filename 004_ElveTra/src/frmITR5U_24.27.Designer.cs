using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void ImportScheduleVIA(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            if (!Information.IsNothing(ITR5.ScheduleVIA))
            {
                sprDeduction_Sheet1.RowCount = 30;
                i = 0;
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80G);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGC);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAB);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IAC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAC);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IB);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IBA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IC);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80LA";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "LA_1A";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA_1A);
                    i = checked(i + 1);
                }
                if (Conversion.Val(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P) > 0d)
                {
                    sprDeduction_Sheet1.Cells[i, 0].Text = "80P";
                    sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P);
                    sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80P);
                    i = checked(i + 1);
                }
            }

            sprDeduction_Change(null, null);
        }
        private void ImportScheduleAMT_AMTC(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            short Cnt;
            if (!Information.IsNothing(ITR5.ScheduleAMT))
            {
                txtTotalIncItem13.Text = Conversions.ToString(ITR5.ScheduleAMT.TotalIncItem13);
                if (!Information.IsNothing(ITR5.ScheduleAMT.AdjustmentSec115JC))
                {
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleAMTJson.AdjustmentSec115JCJson Adjustment in ITR5.ScheduleAMT.AdjustmentSec115JC)
                    {
                        txtDeductClaimSec6A.Text = Conversions.ToString(Conversion.Val(Adjustment.DeductClaimSec6A));
                        txtDeductClaimSec10AA.Text = Conversions.ToString(Conversion.Val(Adjustment.DeductClaimSec10AA));
                        txtDeductClaimSec35AD.Text = Conversions.ToString(Conversion.Val(Adjustment.DeductClaimSec35AD));
                        txtAMTTotal.Text = Conversions.ToString(Conversion.Val(Adjustment.Total));
                    }
                }

                txtAdjustedUnderSec115JC.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JC));
                txtAdjustedUnderSec115JCa.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JCIFSC));
                txtAdjustedUnderSec115JCb.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMT.AdjustedUnderSec115JCOther));
                txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMT.TaxPayableUnderSec115JC));
            }

            sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMTC.TaxSection115JC));
            sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMTC.TaxOthProvisions));
            sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleAMTC.AmtTaxCreditAvailable));
            Cnt = 7;
            if (!Information.IsNothing(ITR5.ScheduleAMTC.ScheduleAMTCDtls))
            {
                foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.ScheduleAMTCJson.ScheduleAMTCDtlsJson AMTC in ITR5.ScheduleAMTC.ScheduleAMTCDtls)
                {
                    sprSchAMTC_Sheet1.Cells[Cnt, 0].Text = AMTC.AssYr;
                    sprSchAMTC_Sheet1.Cells[Cnt, 1].Text = Conversions.ToString(AMTC.AmtCreditFwd);
                    sprSchAMTC_Sheet1.Cells[Cnt, 2].Text = Conversions.ToString(AMTC.AmtCreditSetOfEy);
                    sprSchAMTC_Sheet1.Cells[Cnt, 4].Text = Conversions.ToString(AMTC.AmtCreditUtilized);
                    sprSchAMTC_Sheet1.Cells[Cnt, 5].Text = Conversions.ToString(AMTC.BalAmtCreditCarryFwd);
                    Cnt = checked((short)((int)Cnt + 1));
                }
            }

            sprSchAMTC_Sheet1.Cells[20, 1].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrAmtCreditFwd);
            sprSchAMTC_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrCreditCarryFwd);
            
            sprSchAMTC_Sheet1.Cells[21, 1].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotAMTGross);
            sprSchAMTC_Sheet1.Cells[21, 2].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotSetOffEys);
            sprSchAMTC_Sheet1.Cells[21, 3].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotBalBF);
            sprSchAMTC_Sheet1.Cells[21, 4].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotAmtCreditUtilisedCY);
            sprSchAMTC_Sheet1.Cells[21, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotBalAMTCreditCF);
            sprSchAMTC_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.TaxSection115JD);
            sprSchAMTC_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.AmtLiabilityAvailable);
        }
    }
}
