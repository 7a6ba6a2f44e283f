/*
 * Fills the Schedule AMT text boxes and the Schedule AMTC grid sheet on the form from an ITR2 JSON
 * object that has already been parsed. Each schedule is handled only when its object is present,
 * so a missing schedule leaves its controls unchanged. AMTC detail entries go into consecutive
 * rows starting at row 7, in list order. Summary and total values go into fixed cells in rows 0 to
 * 2 and 19 to 22.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// objJson is passed by ref but is only read here.
        /// </summary>
        private void ImportScheduleAMT(ref ITR2_25MainJson objJson)
        {
            if (!(Information.IsNothing(objJson.ITR.ITR2.ScheduleAMT)))
            {
                txtAMTTotInc.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TotalIncItemPartBTI);
                txtAMTAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.DeductionClaimUndrAnySec);
                txtAMTTotAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.AdjustedUnderSec115JC);
                txtAMTJC.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TaxPayableUnderSec115JC);
                // Conversion.Val reads the leading number of the text, so empty or non-numeric
                // text counts as 0 and the handler call is skipped; "1500" gives 1500 and the call
                // runs.
                if (Conversion.Val(txtAMTJC.Text) > 0d)
                {
                    // Invokes the text-changed handler directly with a null sender and null event
                    // arguments, so that handler must not depend on either.
                    txtAMTTotInc_TextChanged(null, null);
                }
            }
            if (!(Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC)))
            {
                sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxSection115JC);
                sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxOthProvisions);
                sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.AmtTaxCreditAvailable);
                if (!(Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls)))
                {
                    // Row starts at 7, the first detail row of the sheet; each JSON entry fills
                    // columns 1 to 5 of its own row.
                    short Row = 7;
                    foreach (ITR2_25MainJson.ITRJson.ScheduleAMTCJson.ScheduleAMTCDtlsJson item in objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls)
                    {
                        sprSchAMTC_Sheet1.Cells[Row, 1].Text = Conversions.ToString(item.Gross);
                        sprSchAMTC_Sheet1.Cells[Row, 2].Text = Conversions.ToString(item.AmtCreditSetOfEy);
                        sprSchAMTC_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.AmtCreditBalBroughtFwd);
                        sprSchAMTC_Sheet1.Cells[Row, 4].Text = Conversions.ToString(item.AmtCreditUtilized);
                        sprSchAMTC_Sheet1.Cells[Row, 5].Text = Conversions.ToString(item.BalAmtCreditCarryFwd);
                        // The checked block makes an increment past short.MaxValue throw
                        // OverflowException instead of wrapping around.
                        checked { Row += (short)(1); }
                    }
                }
                // Rows 19 to 22 are fixed positions and do not depend on how many detail entries
                // were written above.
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
