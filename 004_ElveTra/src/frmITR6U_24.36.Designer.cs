using System;
using System.Resources;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.IE;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO.DLS;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.Office.Interop.Word;
using System.Diagnostics.Eventing.Reader;
using Exception = System.Exception;
using System.Xml.XPath;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int i;
            var loopTo = (short)sprBfCfLosses_Sheet1.ColumnCount - 1;
            for (i = 2; i <= loopTo; i++)
            {
                switch (i)
                {
                    case 6:
                    case 10:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[7, i].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value));
                            }
                            else
                            {
                                double setoffLoss3 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[7, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value);
                                sprBfCfLosses_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) - setoffLoss3);
                            }
                            break;
                        }

                    case 7:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, i].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[11, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value));
                            }
                            else
                            {
                                double setoffLoss6 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value);
                                sprBfCfLosses_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) - setoffLoss6);
                            }
                            break;
                        }

                    // Speculative and non-speculative business losses
                    case 8:
                    case 9:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, i].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value));
                            }
                            else
                            {
                                double setoffLoss9 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value);
                                sprBfCfLosses_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) - setoffLoss9);
                            }
                            break;
                        }

                    case 3:
                    case 4:
                    case 5:
                        {
                            short j = 0;
                            do
                            {
                                sprBfCfLosses_Sheet1.Cells[j, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[j, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[j, 4].Value));
                                j = (short)unchecked(j + 1);
                            }
                            while (j <= 13);
                            i = 5;
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, i].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value));
                            }
                            else
                            {
                                double setoffLoss14 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 3].Value);
                                sprBfCfLosses_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) - setoffLoss14);
                            }
                            break;
                        }

                    default:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, i].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value));
                            }
                            else
                            {
                                double setoffLoss17 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value);
                                sprBfCfLosses_Sheet1.Cells[19, i].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, i].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, i].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, i].Value) - setoffLoss17);
                            }

                            break;
                        }
                }
            }
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 7].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 9].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 10].Value));
        }

        private void sprCurrYearSetoff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int i;
            if (Conversion.Val(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value, sprCurrYearSetoff_Sheet1.Cells[16, 3].Value), sprCurrYearSetoff_Sheet1.Cells[16, 4].Value)) > 0.0d)
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value, sprCurrYearSetoff_Sheet1.Cells[16, 3].Value), sprCurrYearSetoff_Sheet1.Cells[16, 4].Value)));
            }
            else
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(0);
            }

            var loopTo = sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2;
            for (i = 1; i <= loopTo; i++)
                sprSetoffBfLosses_Sheet1.Cells[i - 1, 1].Text = sprCurrYearSetoff_Sheet1.Cells[i, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
            sprBfCfLosses_Sheet1.Cells[14, 2].Value = Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[17, 2].Value);
            sprBfCfLosses_Sheet1.Cells[15, 3].Value = Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[17, 3].Value);
        }

        private void sprDeduction35_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[82, 5].Value = Conversion.Val(sprDeduction35_Sheet1.Cells[9, 3].Value);
        }

        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        private void sprMAT_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Sec115BBA_115BABapp() == true)
            {
                txtDeemedncome115JB.Text = Conversions.ToString(0);
            }
            else
            {
                txtDeemedncome115JB.Text = Conversions.ToString((Conversion.Val(sprMAT_Sheet1.Cells[43, 4].Value) <= 0.0d) ? 0.0d : Conversion.Val(sprMAT_Sheet1.Cells[43, 4].Value));
                txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(sprMAT_Sheet1.Cells[46, 4].Value));
            }
        }
    }
}
