using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {

        private void ImportScheduleAMT(ref BriteRex.API21.ITR2_26MainJson objJson)
        {
            if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMT))
            {
                txtAMTTotInc.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TotalIncItemPartBTI);
                txtAMTAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.DeductionClaimUndrAnySec);
                txtAMTTotAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.AdjustedUnderSec115JC);
                txtAMTJC.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TaxPayableUnderSec115JC);
                if (Conversion.Val(txtAMTJC.Text) > 0)
                    txtAMTTotInc_TextChanged(null, null);
            }

            if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC))
            {
                {
                    var withBlock = sprSchAMTC_Sheet1;
                    withBlock.Cells[0, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxSection115JC);
                    withBlock.Cells[1, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxOthProvisions);
                    withBlock.Cells[2, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.AmtTaxCreditAvailable);
                    if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls))
                    {
                        short i = 7;
                        foreach (var itemAMTCDtls in objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls)
                        {
                            withBlock.Cells[i, 1].Text = Conversions.ToString(itemAMTCDtls.Gross);
                            withBlock.Cells[i, 2].Text = Conversions.ToString(itemAMTCDtls.AmtCreditSetOfEy);
                            withBlock.Cells[i, 3].Text = Conversions.ToString(itemAMTCDtls.AmtCreditBalBroughtFwd);
                            withBlock.Cells[i, 4].Text = Conversions.ToString(itemAMTCDtls.AmtCreditUtilized);
                            withBlock.Cells[i, 5].Text = Conversions.ToString(itemAMTCDtls.BalAmtCreditCarryFwd);
                            i++;
                        }
                    }

                    withBlock.Cells[20, 1].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.CurrYrAmtCreditFwd);
                    withBlock.Cells[20, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.CurrYrCreditCarryFwd);
                    withBlock.Cells[21, 1].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotAMTGross);
                    withBlock.Cells[21, 2].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotSetOffEys);
                    withBlock.Cells[21, 3].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotBalBF);
                    withBlock.Cells[21, 4].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotAmtCreditUtilisedCY);
                    withBlock.Cells[21, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotBalAMTCreditCF);
                    withBlock.Cells[22, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxSection115JD);
                    withBlock.Cells[23, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.AmtLiabilityAvailable);
                }
            }
        }
    }
}
