using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        private void ImportScheduleAMT(ref ITR2U_25MainJson objJson)
        {
            if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMT))
            {
                txtAMTTotInc.Text =Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TotalIncItemPartBTI);
                txtAMTAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.DeductionClaimUndrAnySec);
                txtAMTTotAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.AdjustedUnderSec115JC);
                txtAMTJC.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TaxPayableUnderSec115JC);
                if (Conversion.Val(txtAMTJC.Text) > 0)
                {
                    txtAMTTotInc_TextChanged(null, null);
                }
            }
            if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC))
            {
                sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxSection115JC);
                sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxOthProvisions);
                sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.AmtTaxCreditAvailable);
                if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls))
                {                
                    short rNumber = 7;
                    foreach (ITR2U_25MainJson.ITRJson.ScheduleAMTCJson.ScheduleAMTCDtlsJson item in objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls)
                    {                        
                        sprSchAMTC_Sheet1.Cells[rNumber, 1].Text = Conversions.ToString(item.Gross);
                        sprSchAMTC_Sheet1.Cells[rNumber, 2].Text = Conversions.ToString(item.AmtCreditSetOfEy);
                        sprSchAMTC_Sheet1.Cells[rNumber, 3].Text = Conversions.ToString(item.AmtCreditBalBroughtFwd);
                        sprSchAMTC_Sheet1.Cells[rNumber, 4].Text = Conversions.ToString(item.AmtCreditUtilized);
                        sprSchAMTC_Sheet1.Cells[rNumber, 5].Text = Conversions.ToString(item.BalAmtCreditCarryFwd);
                        rNumber = checked((short)(rNumber + 1));
                    }
                }
                sprSchAMTC_Sheet1.Cells[19, 1].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.CurrYrAmtCreditFwd);
                sprSchAMTC_Sheet1.Cells[19, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.CurrYrCreditCarryFwd);
                sprSchAMTC_Sheet1.Cells[20, 1].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotAMTGross);
                sprSchAMTC_Sheet1.Cells[20, 2].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotSetOffEys);
                sprSchAMTC_Sheet1.Cells[20, 3].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotBalBF);
                sprSchAMTC_Sheet1.Cells[20, 4].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotAmtCreditUtilisedCY);
                sprSchAMTC_Sheet1.Cells[20, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotBalAMTCreditCF);
                sprSchAMTC_Sheet1.Cells[21, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxSection115JD);
                sprSchAMTC_Sheet1.Cells[22, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.AmtLiabilityAvailable);
            }
        }
    }
}
