using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {

        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int ColumnMax = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
            for (i = 4; i <= ColumnMax; i++)
            {
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                {
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                    {
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value))
                            + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[6, i].Value))
                            + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, i].Value));
                        sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value))
                            - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, i].Value));
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)))
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value))
                                - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value));
                        }
                    }
                    else
                    {
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value))
                            + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[7, i].Value))
                            + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, i].Value));
                        sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value))
                            - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, i].Value));
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)))
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value))
                                - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value));
                        }
                    }
                }
            }

            CalculateTotalCG();
        }

        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int ColumnMax = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);

            for (i = 4; i <= ColumnMax; i++)
            {
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[6, i].Value))
                    + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[7, i].Value))
                    + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[8, i].Value));
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[4, i].Value))
                    - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[9, i].Value));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value))
                        - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value));
                }
            }

            CalculateTotalCG();
        }

        private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        private void CalculateTotalCG()
        {
            double temp;
            double dblSTCG10 = 0d;
            double dblSTCG30 = 0d;
            temp = 0d;
            double dblLTCG = 0d;

            for (int p = 4, n = checked((short)(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1)); p <= n; p = checked((short)unchecked(p + 1)))
            {
                temp += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[13, p].Value));
            }

            temp = temp + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[3, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[18, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[54, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[59, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[64, 4].Value));
            // 'Total STCG at 10%(A)
            dblSTCG10 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[13, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[15, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[57, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[62, 4].Value));
            // 'Total STCG at 30%(C)
            dblSTCG30 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[33, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[58, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[63, 4].Value));
            txtTotalCGSTCG.Text = Conversions.ToString(temp + dblSTCG10 + dblSTCG30);

            dblLTCG = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[5, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[13, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[32, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[36, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[52, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[57, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[74, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[80, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[83, 4].Value))
                - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[89, 4].Value))
                + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[90, 4].Value));
            txtTotalLTCG.Text = Conversions.ToString(dblLTCG);
        }
    }
}
