using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR5U_24 : Form
{

    private void CalculateTotalCG()
    {
        double stcg15Per = 0.0;
        double stcg30Per = 0.0;
        double ltcg20Per = 0.0;
        double stcgAppRate = 0.0;
        double ltcgDtaa = 0.0;
        double ltcg15Per = 0.0;
        double stcgDtaa = 0.0;
        checked
        {
            for (short stcgLastCol = (short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1), i = 4; i <= stcgLastCol; i++)
            {
                stcgAppRate += Conversion.Val(sprSTCGLand_Sheet1.Cells[13, i].Value);
            }

            txtTotalCGSTCG.Text = (stcgAppRate + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[51, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value) - Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value)).ToString();

            stcg15Per = Conversion.Val(sprSTCG_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value);
            stcg30Per = Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[59, 4].Value);
            stcgAppRate = stcgAppRate + Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[51, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[60, 4].Value);
            stcgDtaa = Conversion.Val(sprSTCG_Sheet1.Cells[61, 4].Value);
            sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = stcgDtaa.ToString();
            if (stcg15Per < 0.0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = (0.0 - stcg15Per).ToString();
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = stcg15Per.ToString();
            }

            if (stcg30Per < 0.0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = (0.0 - stcg30Per).ToString();
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = stcg30Per.ToString();
            }

            if (stcgAppRate < 0.0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = (0.0 - stcgAppRate).ToString();
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = stcgAppRate.ToString();
            }

            for (short ltcgLastCol = (short)(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1), i = 4; i <= ltcgLastCol; i++)
            {
                ltcg20Per += Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value);
            }

            txtTotalLTCG.Text = (ltcg20Per + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[46, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[62, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[77, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[93, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[98, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[99, 4].Value) - Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value)).ToString();

            ltcg20Per = ltcg20Per + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[93, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[97, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[102, 4].Value);
            ltcg15Per = Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[62, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[77, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[100, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[101, 4].Value);
            ltcgDtaa = Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value);
            sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = ltcgDtaa.ToString();
            if (ltcg15Per < 0.0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = (0.0 - ltcg15Per).ToString();
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = ltcg15Per.ToString();
            }

            if (ltcg20Per < 0.0)
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = (0.0 - ltcg20Per).ToString();
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
            }
            else
            {
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = ltcg20Per.ToString();
            }

            CGSetOff();
        }
    }

    private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtSTCG15Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value).ToString();
        txtSTCG30Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value).ToString();
        txtSTGCAppRate.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value).ToString();
        txtSTCGDTAARate.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value).ToString();
        txtLTCG15Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value).ToString();
        txtLTCG20Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value).ToString();
        txtLTCGDTAARate.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value).ToString();
        sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
        sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
        txtTotalCG.Text = (Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)).ToString();
        CGSetOff();
    }

    private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
    {
        txtTotalSec57.Text = checked(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text)).ToString();
    }

    private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
    {
        txtBalanceRaceHorseIncome.Text = checked(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text)).ToString();
    }

    private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        SchLossRemCYLA();
        checked
        {
            for (int i = sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1, j = 0; j <= i; j++)
            {
                sprSetoffBfLosses_Sheet1.Cells[j, 1].Text = sprCurrYearSetoff_Sheet1.Cells[j, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
            }

            if (Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 4].Value) > 0.0)
            {
                txtLossesOfCurrentYear.Text = (Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[14, 4].Value)).ToString();
            }
            else
            {
                txtLossesOfCurrentYear.Text = 0.ToString();
            }
        }
    }

    private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtBfLossesSetOff.Text = Conversion.Val(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 4].Value)).ToString();
    }
}
