namespace ElveTra
{
    using System;
    using System.Windows.Forms;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;

    public partial class frmITR7U_25 : Form
    {

        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprLTCG_Sheet1.Cells[28, 4].Value = Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[26, 4].Value) * 0.20);
            sprLTCG_Sheet1.Cells[29, 4].Value = Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value) * 0.10);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[28, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[28, 4].Value = 0;
            }

            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[29, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[29, 4].Value = 0;
            }

            sprLTCG_Sheet1.Cells[30, 4].Value = Operators.SubtractObject(sprLTCG_Sheet1.Cells[28, 4].Value, sprLTCG_Sheet1.Cells[29, 4].Value);
            if (Operators.ConditionalCompareObjectLess(sprLTCG_Sheet1.Cells[30, 4].Value, 0, false))
            {
                sprLTCG_Sheet1.Cells[30, 4].Value = 0;
            }

            CalculateTotalCG();
        }

        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotLTCGAF23July.Text = "";
            txtTotLTCGBF23July.Text = "";
            for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                {
                    if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                    {
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value);
                        sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0d & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                        }
                        txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
                    }
                    else
                    {
                        sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value);
                        sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0d & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                        }
                        else
                        {
                            sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                        }
                        txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
                    }
                }
            }

            CalculateTotalCG();
        }

        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0d & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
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
            double cgSTCG, cgSec112A, totSTCG_Others, cgLTCG112A, cgLTCG, cgLTCG_Others, totLTCGOthers;
            cgSTCG = 0;
            cgSec112A = 0;
            cgLTCG112A = 0d;
            cgLTCG = 0;
            cgLTCG_Others = 0d;
            totLTCGOthers = 0d;
            totSTCG_Others = 0;
            // Calculate STCG
            for (int j = 4, loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; j <= loopTo; j++)
                cgSTCG += Conversion.Val(sprSTCGLand_Sheet1.Cells[13, j].Value);
            cgSTCG += Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[18, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[50, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[64, 4].Value);
            totSTCG_Others = Conversion.Val(sprSTCG_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[62, 4].Value);
            cgSec112A = Conversion.Val(sprSTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value);
            cgLTCG_Others = Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[63, 4].Value);
            txtTotalCGSTCG.Text = Conversions.ToString(cgSTCG + totSTCG_Others + cgSec112A + cgLTCG_Others);

            //CalcaulateTotal for LTCG
            cgLTCG = Conversion.Val(sprLTCG_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[38, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[53, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[55, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[58, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[84, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[86, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[91, 4].Value);
            cgLTCG112A = Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[26, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[34, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[39, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[82, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[85, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[87, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[92, 4].Value);
            totLTCGOthers = Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[26, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[74, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[81, 4].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value);
            txtTotalLTCG.Text = Conversions.ToString(cgLTCG + cgLTCG112A + totLTCGOthers);
        }
    }
}
