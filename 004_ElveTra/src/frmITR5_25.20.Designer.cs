using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25
    {

        private void CalculateTotalCG()
        {
            double TotSTCG15Per, TotSTCG30Per, STCGLandA6, LTCG20Per;
            double TotLTCG125Per = 0;
            double TotLostLTCG125Per = 0;
            TotSTCG15Per = 0;
            TotSTCG30Per = 0;
            STCGLandA6 = 0;
            LTCG20Per = 0;
            double TotSTCGAppRate = 0;

            for (short i = 4, loopTo = (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1); i <= loopTo; i = checked((short)unchecked(i + 1)))
                STCGLandA6 += Conversion.Val(sprSTCGLand_Sheet1.Cells[13, i].Value);
            STCGLandA6 = STCGLandA6 + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[19, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[63, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[65, 4].Value);
            TotSTCG15Per = Conversion.Val(sprSTCG_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[18, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value);
            TotSTCG30Per = Conversion.Val(sprSTCG_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[60, 4].Value);
            TotSTCGAppRate = Conversion.Val(sprSTCG_Sheet1.Cells[35, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[62, 4].Value);

            txtTotalCGSTCG.Text = Conversions.ToString(STCGLandA6 + TotSTCG15Per + TotSTCG30Per + TotSTCGAppRate + Conversion.Val(sprSTCG_Sheet1.Cells[65, 4].Value));

            // Set off of losses
            if (ChkManual.Checked == true)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                if (TotSTCG30Per < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-TotSTCG30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(TotSTCG30Per);
                }

                if (TotSTCG15Per < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-TotSTCG15Per);
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(TotSTCG15Per);
                }

                if (TotSTCGAppRate < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-TotSTCGAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(TotSTCGAppRate);
                }

                if (STCGLandA6 < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-STCGLandA6);
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(STCGLandA6);
                }

                LTCG20Per = Conversion.Val(sprSTCG_Sheet1.Cells[64, 4].Value);

                if (LTCG20Per < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-LTCG20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(LTCG20Per);
                }
                if (LTCG20Per > 0d & Conversion.Val(txtTotalCGSTCG.Text) == 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
            }

            // Long Term
            TotLTCG125Per = Conversion.Val(sprLTCG_Sheet1.Cells[49, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[72, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[90, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[122, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[124, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[129, 4].Value);
            var Tot10Per = Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[28, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[50, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[73, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[91, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[109, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[120, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[123, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[125, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[130, 4].Value);
            double Tot10PerBF = Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[28, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[55, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[108, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[119, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[126, 4].Value);

            txtTotalLTCG.Text = Conversions.ToString(TotLTCG125Per + Tot10Per + Tot10PerBF + Conversion.Val(sprLTCG_Sheet1.Cells[130, 4].Value));

            if (ChkManual.Checked == true)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";

                if (TotLTCG125Per < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-TotLTCG125Per);
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(TotLTCG125Per);
                }

                if (Tot10Per < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(-Tot10Per);
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(Tot10Per);
                }

                if (Tot10PerBF < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(-Tot10PerBF);
                    sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(Tot10PerBF);
                }

                TotLostLTCG125Per = Conversion.Val(sprLTCG_Sheet1.Cells[127, 4].Value);

                if (TotLostLTCG125Per < 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = -TotLostLTCG125Per;
                    sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = TotLostLTCG125Per;
                }
                if (TotLostLTCG125Per > 0d & Conversion.Val(txtTotalLTCG.Text) == 0d)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                    sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                }
            }
        }

        private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (chkEditGCSetoff.Checked == false)
                CGIntraSetoff();
            sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            sprCurrYearSetoff_Sheet1.Cells[15, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
            txtSTCG15Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCGAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtLTCG10Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            txtLTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text));
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            SchLossRemCYLA();
            for (int i = 0, loopTo = checked(sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = checked(i + 1))
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = sprCurrYearSetoff_Sheet1.Cells[i, checked(sprCurrYearSetoff_Sheet1.ColumnCount - 1)].Text;
            if (Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 4].Value) > 0d)
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[16, 4].Value));
            }
            else
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(0);
            }
        }

        private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 4].Value)));
        }
    }
}
