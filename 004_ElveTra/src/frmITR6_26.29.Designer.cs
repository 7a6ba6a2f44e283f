using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtDeductVIAI.Text = "";
            txtDeductVIAII.Text = "";
            txtTotalDeduction.Text = Conversions.ToString(0);
            txtTotalDedcuctionAllowable.Text = Conversions.ToString(0);
            checked
            {
                int loopTo = (int)Math.Round(sprDeduction_Sheet1.NonEmptyRowCount - 1.0);
                for (var SelectVar_RowCounter = 0; SelectVar_RowCounter <= loopTo; SelectVar_RowCounter++)
                {
                    string ss = sprDeduction_Sheet1.Cells[SelectVar_RowCounter, 0].Text.Trim();
                    switch (ss ?? "")
                    {
                        case "80G":
                        case "80GGC":
                        case "80GGA":
                        case "80GGB":
                            {
                                txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[SelectVar_RowCounter, 2].Value)));
                                break;
                            }

                        case "80IA":
                        case "80IAB":
                        case "80IB":
                        case "80IC":
                        case "80IC/80IE":
                        case "80ID":
                        case "80JJA":
                        case "80JJAA":
                        case "80LA(1)":
                        case "80IAC":
                        case "80PA":
                        case "80LA(1A)":
                        case "80IBA":
                        case "80M":
                            {
                                txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[SelectVar_RowCounter, 2].Value)));
                                break;
                            }
                    }

                    txtTotalDeduction.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalDeduction.Text), sprDeduction_Sheet1.Cells[SelectVar_RowCounter, 1].Value));
                    txtTotalDedcuctionAllowable.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalDedcuctionAllowable.Text), sprDeduction_Sheet1.Cells[SelectVar_RowCounter, 2].Value));
                }
            }
        }

        private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprIncChargebleIT3_Sheet1.RowCount += 1;
            }
        }

        private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchdSITotal.Text = "";
            txtSITAXTotal.Text = "";
            checked
            {
                int loopTo = (int)Math.Round(sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1.0);
                for (int modelsection_RowCounter = 0; modelsection_RowCounter <= loopTo; modelsection_RowCounter++)
                {
                    txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[modelsection_RowCounter, 2].Value));
                    txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[modelsection_RowCounter, 3].Value));
                }

                txtSplIncome.Text = Conversions.ToString(Conversion.Val(txtSchdSITotal.Text));
            }
        }

        private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
        {
            txtSchSITotalIncome.Text = txtSchdSITotal.Text;
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        private void txtSITAXTotal_TextChanged(object sender, EventArgs e)
        {
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            checked
            {
                int Rate = default;
                if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && e.Column == 0)
                {
                    string ss = sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
                    switch (ss ?? "")
                    {
                        case "111A (STCG on shares where STT paid)":
                            {
                                Rate = 15;
                                break;
                            }

                        case "115AD (STCG for FIIs on securities where STT not paid)":
                            {
                                Rate = 30;
                                break;
                            }

                        case "112 proviso (LTCG on listed securities/ units without indexation)":
                        case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                        case "115AC (LTCG for non-resident on bonds/GDR)":
                        case "115ACA (LTCG for an employee of specified company on GDR)":
                        case "115AD (LTCG for FIIs on securities)":
                        case "115E(b) - Income by way of long term capital gains":
                            {
                                Rate = 10;
                                break;
                            }

                        case "112 (LTCG on others)":
                            {
                                Rate = 20;
                                break;
                            }

                        case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                            {
                                Rate = 30;
                                break;
                            }

                        case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                            {
                                Rate = 10;
                                break;
                            }

                        case "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)":
                            {
                                Rate = 30;
                                break;
                            }

                        case "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)":
                            {
                                Rate = 30;
                                break;
                            }
                    }

                    sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(Rate / 100d);
                }
            }
        }

        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            checked
            {
                double ModelSection_Dvalue;

                int loopTo = (int)Math.Round(sprBfCfLosses_Sheet1.ColumnCount - 1.0);
                for (var SelectVar_RowCounter = 2; SelectVar_RowCounter <= loopTo; SelectVar_RowCounter++)
                {
                    switch (SelectVar_RowCounter)
                    {
                        case 6:
                        case 11:
                            {
                                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[12, SelectVar_RowCounter].Value)))
                                {
                                    sprBfCfLosses_Sheet1.Cells[21, SelectVar_RowCounter].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, SelectVar_RowCounter].Value)));
                                }
                                else
                                {
                                    ModelSection_Dvalue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[12, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value));
                                    sprBfCfLosses_Sheet1.Cells[21, SelectVar_RowCounter].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, SelectVar_RowCounter].Value)) - ModelSection_Dvalue);
                                }

                                break;
                            }

                        case 7:
                            {
                                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[0, SelectVar_RowCounter].Value)))
                                {
                                    sprBfCfLosses_Sheet1.Cells[21, SelectVar_RowCounter].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, SelectVar_RowCounter].Value)));
                                }
                                else
                                {
                                    ModelSection_Dvalue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[0, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value));
                                    sprBfCfLosses_Sheet1.Cells[21, SelectVar_RowCounter].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, SelectVar_RowCounter].Value)) - ModelSection_Dvalue);
                                }

                                break;
                            }

                        case 8:
                        case 9:
                        case 10:
                            {
                                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, SelectVar_RowCounter].Value)))
                                {
                                    sprBfCfLosses_Sheet1.Cells[21, SelectVar_RowCounter].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, SelectVar_RowCounter].Value)));
                                }
                                else
                                {
                                    ModelSection_Dvalue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value));
                                    sprBfCfLosses_Sheet1.Cells[21, SelectVar_RowCounter].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, SelectVar_RowCounter].Value)) - ModelSection_Dvalue);
                                }

                                break;
                            }

                        case 3:
                        case 4:
                        case 5:
                            {
                                short ModelSection_RowCounter;

                                int loopTo1 = (int)Math.Round(15.0);
                                for (ModelSection_RowCounter = 0; ModelSection_RowCounter <= loopTo1; ModelSection_RowCounter++)
                                {
                                    sprBfCfLosses_Sheet1.Cells[ModelSection_RowCounter, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[ModelSection_RowCounter, 3].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[ModelSection_RowCounter, 4].Value)));
                                }

                                SelectVar_RowCounter = 5;
                                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 3].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, SelectVar_RowCounter].Value)))
                                {
                                    sprBfCfLosses_Sheet1.Cells[21, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, 3].Value)));
                                }
                                else
                                {
                                    ModelSection_Dvalue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 3].Value));
                                    sprBfCfLosses_Sheet1.Cells[21, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, 3].Value)) - ModelSection_Dvalue);
                                }

                                break;
                            }

                        default:
                            {
                                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, SelectVar_RowCounter].Value)))
                                {
                                    sprBfCfLosses_Sheet1.Cells[21, SelectVar_RowCounter].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, SelectVar_RowCounter].Value)));
                                }
                                else
                                {
                                    ModelSection_Dvalue = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[8, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value));
                                    sprBfCfLosses_Sheet1.Cells[21, SelectVar_RowCounter].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, SelectVar_RowCounter].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, SelectVar_RowCounter].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, SelectVar_RowCounter].Value)) - ModelSection_Dvalue);
                                }

                                break;
                            }
                    }
                }

                txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[20, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[20, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[20, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[20, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[20, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[20, 9].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[20, 10].Value)));
            }
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Conversion.Val(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value, sprCurrYearSetoff_Sheet1.Cells[18, 3].Value), sprCurrYearSetoff_Sheet1.Cells[18, 4].Value)) > 0d)
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[18, 2].Value, sprCurrYearSetoff_Sheet1.Cells[18, 3].Value), sprCurrYearSetoff_Sheet1.Cells[18, 4].Value)));
            }
            else
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(0);
            }

            checked
            {
                int loopTo = (int)Math.Round(sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2.0);
                for (int SetoffUsed_RowCounter = 1; SetoffUsed_RowCounter <= loopTo; SetoffUsed_RowCounter++)
                    sprSetoffBfLosses_Sheet1.Cells[SetoffUsed_RowCounter - 1, 1].Text = sprCurrYearSetoff_Sheet1.Cells[SetoffUsed_RowCounter, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[19, 2].Value));
                sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCurrYearSetoff_Sheet1.Cells[19, 3].Value));
            }
        }

        private void sprDeduction35_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[82, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction35_Sheet1.Cells[9, 3].Value));
        }

        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }
    }
}
