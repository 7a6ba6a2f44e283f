using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26
    {
        private void CalculateTotalCG()
        {
            double intCGSTCG;
            double intSTCGOther = 0;
            double intSTCGLand = 0;
            double val1;
            double val2;
            intCGSTCG = 0;
            double intCgLtcg;

            for (var i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                intSTCGLand = intSTCGLand + Conversion.Val(sprSTCGLand_Sheet1.Cells[13, i].Value);
            intSTCGLand = intSTCGLand + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[51, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[60, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[65, 4].Value);

            intCGSTCG = Conversion.Val(sprSTCG_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[63, 4].Value);
            intSTCGOther = Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[64, 4].Value);

            txtTotalCGSTCG.Text = Conversions.ToString(intSTCGLand + intCGSTCG + intSTCGOther - Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value));

            if (ChkManual.Checked == true)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";

                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";

                if (intCGSTCG < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-intCGSTCG);

                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";

                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(intCGSTCG);
                }
                if (intSTCGOther < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-intSTCGOther);

                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";

                    sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(intSTCGOther);
                }
                if (intSTCGLand < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-intSTCGLand);

                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";

                    sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(intSTCGLand);
                }
                val1 = Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value);
                if (val1 < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-val1);

                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";

                    sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(val1);
                }
                if (val1 > 0)
                {
                    if (Conversion.Val(txtTotalCGSTCG.Text) == 0)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";

                        sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                    }
                }
            }
            intCgLtcg = Conversion.Val(txtTotalLTCGImmblPrprty.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[32, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[34, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[50, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[65, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[86, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[87, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[91, 4].Value);

            txtTotalLTCG.Text = Conversions.ToString(intCgLtcg - Conversion.Val(sprLTCG_Sheet1.Cells[90, 4].Value));

            if (ChkManual.Checked == true)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";

                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                if (intCgLtcg < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-intCgLtcg);

                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";

                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(intCgLtcg);
                }
                val2 = Conversion.Val(sprLTCG_Sheet1.Cells[90, 4].Value);
                if (val2 < 0)
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value = -val2;

                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                }
                else
                {
                    sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";

                    sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value = val2;
                }
                if (val2 > 0)
                {
                    if (Conversion.Val(txtTotalLTCG.Text) == 0)
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";

                        sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                        sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                    }
                }
            }
        }

        private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (!(chkEditGCSetoff.Checked == true))
                CGIntraSetoff();

            sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value);
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value);
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value);
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value);
            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value);
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value);

            txtSTCG20Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value);
            txtSTCG30Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value);
            txtSTCGAppRate.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value));
            txtLTCG125Per.Text = Conversions.ToString(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 9].Value));
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtIntExp57.Text));
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            SchLossRemCYLA();

            for (var i = 0; i <= sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1; i++)
                sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = sprCurrYearSetoff_Sheet1.Cells[i, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;

            if (Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[13, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[13, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[13, 4].Value) > 0)
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[13, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[13, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[13, 4].Value));
            else
                txtLossesOfCurrentYear.Text = Conversions.ToString(0);
        }

        private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 4].Value)));
        }
    }
}
