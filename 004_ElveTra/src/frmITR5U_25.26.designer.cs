using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        private void CalculateTotalCG()
        {
            double num1;
            double num3;
            double num4;
            double num5;
            double num6;
            checked
            {
                num1 = 0.0;
                num3 = 0.0;
                num4 = 0.0;
                num5 = 0;
                int lastColumn = this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
                for (int column = 4; column <= lastColumn; column++)
                {
                    num5 += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[13, column].Value));
                }
                num5 = num5 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[3, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[19, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[53, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[58, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[63, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[65, 4].Value));
                num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[14, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[18, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[61, 4].Value));
                num1 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[14, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[17, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[60, 4].Value));
                num4 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[35, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[62, 4].Value));
                this.txtTotalCGSTCG.Text = Conversions.ToString(num5 + num3 + num1 + num4 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[65, 4].Value)));
                if (ChkManual.Checked)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                    if (num1 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-num1);
                        this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(num1);
                    }
                    if (num3 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-num3);
                        this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(num3);
                    }
                    if (num4 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-num4);
                        this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(num4);
                    }
                    if (num5 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-num5);
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(num5);
                    }
                    num6 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[64, 4].Value));
                    if (num6 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-num6);
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(num6);
                    }
                    if (num6 > 0.0 & Conversion.Val(this.txtTotalCGSTCG.Text) == 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
                    }
                }

                var num8 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtTotLTCGBF23July.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[5, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[14, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[28, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[55, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[108, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[119, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[126, 4].Value));
                num4 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[49, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[56, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[72, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[74, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[90, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[122, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[124, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[129, 4].Value));
                var num9 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtTotLTCGAF23July.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[28, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[50, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[57, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[73, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[91, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[109, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[120, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[123, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[125, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[130, 4].Value));
                num5 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[127, 4].Value));
                this.txtTotalLTCG.Text = Conversions.ToString(num4 + num9 + num8 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[130, 4].Value)));
                if (this.ChkManual.Checked)
                {
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                    this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                    if (num4 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-num4);
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(num4);
                    }
                    if (num9 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(-num9);
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(num9);
                    }
                    if (num8 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(-num8);
                        this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(num8);
                    }

                    if (num5 < 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = -num5;
                        this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                    }
                    else
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = num5;
                    }
                    if (num5 > 0.0 & Conversion.Val(this.txtTotalLTCG.Text) == 0.0)
                    {
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
                        this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
                    }
                }
            }
        }

        private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            checked
            {
                if (!this.chkEditGCSetoff.Checked)
                    this.CGIntraSetoff();
                this.sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
                this.sprCurrYearSetoff_Sheet1.Cells[15, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
                this.txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value)));
                this.txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value)));
                this.txtSTCG15Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
                this.txtSTCG20Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
                this.txtSTCG30Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
                this.txtSTCGAppRate.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
                this.txtLTCG10Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
                this.txtLTCG20Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
                this.txtLTCG125Per.Text = Conversions.ToString(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
                this.txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value)));
            }
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            this.txtTotalSec57.Text = Conversions.ToString(Conversion.Val(this.txtExpensesSec57.Text) + Conversion.Val(this.txtDepreciationSec57.Text));
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            this.txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(this.txtReceiptRaceHorse.Text) - Conversion.Val(this.txtDeductionSec57RaceHorse.Text) + Conversion.Val(this.txtOSDed58RaceHor.Text) + Conversion.Val(this.txtOSDed59RaceHor.Text));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            SchLossRemCYLA();
            checked
            {
                int num = this.sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1;
                int index = 0;
                while (index <= num)
                {
                    var targetCell = this.sprSetoffBfLosses_Sheet1.Cells[index, 1];
                    var sourceText = this.sprCurrYearSetoff_Sheet1.Cells[index, this.sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
                    targetCell.Text = sourceText;
                    index = index + 1;
                }

                if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[16, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[16, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[16, 4].Value)) > 0.0)
                    this.txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[16, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[16, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCurrYearSetoff_Sheet1.Cells[16, 4].Value)));
                else
                    this.txtLossesOfCurrentYear.Text = Conversions.ToString(0);
            }
        }

        private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue((object)(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[16, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[16, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[16, 4].Value))))));
        }
    }
}
