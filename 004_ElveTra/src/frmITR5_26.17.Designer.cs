using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        private void DPMCalculation(int intCol)
        {
            if (intCol == 1)
            {
                sprDPM_Sheet1.Cells[9, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.15)), 0, MidpointRounding.AwayFromZero);
                sprDPM_Sheet1.Cells[10, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.075)), 0, MidpointRounding.AwayFromZero);
            }
            if (intCol == 2)
            {
                sprDPM_Sheet1.Cells[9, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.3)), 0, MidpointRounding.AwayFromZero);
                sprDPM_Sheet1.Cells[10, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.15)), 0, MidpointRounding.AwayFromZero);
            }
            if (intCol == 3)
            {
                sprDPM_Sheet1.Cells[9, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.4)), 0, MidpointRounding.AwayFromZero);
                sprDPM_Sheet1.Cells[10, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.2)), 0, MidpointRounding.AwayFromZero);
            }
            if (intCol == 4)
            {
                sprDPM_Sheet1.Cells[9, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value, 0.45)), 0, MidpointRounding.AwayFromZero);
                sprDPM_Sheet1.Cells[10, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value, 0.225)), 0, MidpointRounding.AwayFromZero);
            }
        }

        private void DOACalculation(int intCol)
        {
            if (intCol == 2)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.05)), 0, MidpointRounding.AwayFromZero);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.025)), 0, MidpointRounding.AwayFromZero);
            }
            if (intCol == 3)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1)), 0, MidpointRounding.AwayFromZero);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05)), 0, MidpointRounding.AwayFromZero);
            }
            if (intCol == 4)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.4)), 0, MidpointRounding.AwayFromZero);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.2)), 0, MidpointRounding.AwayFromZero);
            }
            if (intCol == 5)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1)), 0, MidpointRounding.AwayFromZero);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05)), 0, MidpointRounding.AwayFromZero);
            }
            if (intCol == 6)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.25)), 0, MidpointRounding.AwayFromZero);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.125)), 0, MidpointRounding.AwayFromZero);
            }
            if (intCol == 7)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.2)), 0, MidpointRounding.AwayFromZero);
                sprDOA_Sheet1.Cells[8, intCol].Value = Math.Round(Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(Microsoft.VisualBasic.CompilerServices.Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.1)), 0, MidpointRounding.AwayFromZero);
            }
        }

        private void sprDEP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[46, 5].Value = Microsoft.VisualBasic.Conversion.Val(sprDEP_Sheet1.Cells[14, 2].Value);
        }

        private void sprDCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSTCG_Sheet1.Cells[49, 4].Value = Microsoft.VisualBasic.Conversion.Val(sprDCG_Sheet1.Cells[14, 2].Value);
        }

        private void Cal_DEP_DCG()
        {
            if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 1].Value) > 0d)
                sprDEP_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 1].Value);
            else
                sprDEP_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 2].Value) > 0d)
                sprDEP_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 2].Value);
            else
                sprDEP_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 3].Value) > 0d)
                sprDEP_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[16, 3].Value);
            else
                sprDEP_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[14, 4].Value) > 0d)
                sprDEP_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[14, 4].Value);
            else
                sprDEP_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0d)
                sprDEP_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value);
            else
                sprDEP_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0d)
                sprDEP_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value);
            else
                sprDEP_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0d)
                sprDEP_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value);
            else
                sprDEP_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0d)
                sprDEP_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value);
            else
                sprDEP_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0d)
                sprDEP_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value);
            else
                sprDEP_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) > 0d)
                sprDEP_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value);
            else
                sprDEP_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value);

            sprDCG_Sheet1.Cells[1, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, 1].Value);
            sprDCG_Sheet1.Cells[2, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, 2].Value);
            sprDCG_Sheet1.Cells[3, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, 3].Value);
            sprDCG_Sheet1.Cells[4, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDPM_Sheet1.Cells[19, 4].Value);
            sprDCG_Sheet1.Cells[7, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);
            sprDCG_Sheet1.Cells[8, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);
            sprDCG_Sheet1.Cells[9, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);
            sprDCG_Sheet1.Cells[11, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);
            sprDCG_Sheet1.Cells[12, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);
            sprDCG_Sheet1.Cells[13, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);
        }

        private void sprLTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        private void txtTotalLTCG_TextChanged(object sender, EventArgs e)
        {
        }
    }
}
