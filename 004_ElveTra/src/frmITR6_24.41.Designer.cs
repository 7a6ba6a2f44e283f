using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        private void sprBfCfLosses_Change(object sender, ChangeEventArgs e)
        {
            var lastCol = (short)checked(((int)sprBfCfLosses_Sheet1.ColumnCount - 1));
            for (short col = 2; col <= lastCol; col = (short)unchecked(col + 1))
            {
                if (col != 6)
                {
                    if (col != 10)
                    {
                        if (col == 7)
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, unchecked((int)(col))].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[11, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value));
                            }
                            else
                            {
                                var excess = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, unchecked((int)(col))].Value) -
                                           Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value);
                                sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value) - excess);
                            }
                        }
                        else if (col == 8 || col == 9)
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) <= Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, unchecked((int)(col))].Value))
                            {
                                var excess = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, unchecked((int)(col))].Value) -
                                           Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value);
                                sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value) - excess);
                            }
                            else
                            {
                                sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value));
                            }
                        }
                        else
                        {
                            switch (col)
                            {
                                case 3:
                                case 4:
                                case 5:
                                {
                                    short row = 0;
                                    do
                                    {
                                        sprBfCfLosses_Sheet1.Cells[row, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[row, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[row, 4].Value));
                                        row = (short)unchecked(row + 1);
                                    }
                                    while (row <= 13);

                                    col = 5;
                                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) <= Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, col].Value))
                                    {
                                        var excess = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, col].Value) -
                                                   Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 3].Value);
                                        sprBfCfLosses_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) - excess);
                                    }
                                    else
                                    {
                                        sprBfCfLosses_Sheet1.Cells[19, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value));
                                    }
                                    break;
                                }
                                default:
                                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) <= Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, unchecked((int)(col))].Value))
                                    {
                                        var excess = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, unchecked((int)(col))].Value) -
                                                   Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value);
                                        sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value) - excess);
                                    }
                                    else
                                    {
                                        sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value));
                                    }
                                    break;
                            }
                        }
                    }
                    else
                    {
                        if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[7, unchecked((int)(col))].Value))
                        {
                            sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value));
                        }
                        else
                        {
                            var excess = Conversion.Val(sprBfCfLosses_Sheet1.Cells[7, unchecked((int)(col))].Value) -
                                       Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value);
                            sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value) - excess);
                        }
                    }
                }
                else if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[7, unchecked((int)(col))].Value))
                {
                    sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value));
                }
                else
                {
                    var excess = Conversion.Val(sprBfCfLosses_Sheet1.Cells[7, unchecked((int)(col))].Value) -
                               Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value);
                    sprBfCfLosses_Sheet1.Cells[19, unchecked((int)(col))].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, unchecked((int)(col))].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, unchecked((int)(col))].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, unchecked((int)(col))].Value) - excess);
                }
            }

            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 2].Value) +
                                                          Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 3].Value) +
                                                          Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 6].Value) +
                                                          Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 7].Value) +
                                                          Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 8].Value) +
                                                          Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 9].Value) +
                                                          Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 10].Value));
        }

        private void sprCurrYearSetoff_Change(object sender, ChangeEventArgs e)
        {
            if (Conversion.Val(Operators.AddObject(Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value,
                                sprCurrYearSetoff_Sheet1.Cells[16, 3].Value),
                            sprCurrYearSetoff_Sheet1.Cells[16, 4].Value)) > 0.0)
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(Operators.AddObject(
                    Operators.AddObject(sprCurrYearSetoff_Sheet1.Cells[16, 2].Value,
                        sprCurrYearSetoff_Sheet1.Cells[16, 3].Value),
                    sprCurrYearSetoff_Sheet1.Cells[16, 4].Value)));
            }
            else
            {
                txtLossesOfCurrentYear.Text = Conversions.ToString(0);
            }

            var lastRow = checked(sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2);
            for (var row = 1; row <= lastRow; row = checked(row + 1))
            {
                sprSetoffBfLosses_Sheet1.Cells[row - 1, 1].Text =
                    sprCurrYearSetoff_Sheet1.Cells[row, sprCurrYearSetoff_Sheet1.ColumnCount - 1].Text;
            }

            sprBfCfLosses_Sheet1.Cells[14, 2].Value =
                RuntimeHelpers.GetObjectValue(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[17, 2].Value));
            sprBfCfLosses_Sheet1.Cells[15, 3].Value =
                RuntimeHelpers.GetObjectValue(Conversion.Val(sprCurrYearSetoff_Sheet1.Cells[17, 3].Value));
        }

        private void sprDeduction35_Change(object sender, ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[82, 5].Value = RuntimeHelpers.GetObjectValue(Conversion.Val(sprDeduction35_Sheet1.Cells[9, 3].Value));
        }

        private void sprLTCG_Change(object sender, ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        private void sprMAT_Change(object sender, ChangeEventArgs e)
        {
            if (Sec115BBA_115BABapp())
            {
                txtDeemedncome115JB.Text = Conversions.ToString(0);
            }
            else
            {
                txtDeemedncome115JB.Text =
                    Conversions.ToString(Conversion.Val(sprMAT_Sheet1.Cells[43, 4].Value) <= 0.0
                        ? 0.0
                        : Conversion.Val(sprMAT_Sheet1.Cells[43, 4].Value));
                txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(sprMAT_Sheet1.Cells[46, 4].Value));
            }
        }

    }
}
