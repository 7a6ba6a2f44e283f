using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void sprMAT_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Sec115BBA_115BABapp())
            {
                txtDeemedncome115JB.Text = Conversions.ToString(0);
            }
            else
            {
                txtDeemedncome115JB.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprMAT_Sheet1.Cells[43, 4].Value)) <= 0d ? 0 : Conversion.Val(RuntimeHelpers.GetObjectValue(sprMAT_Sheet1.Cells[43, 4].Value)));
                txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprMAT_Sheet1.Cells[46, 4].Value)));
            }
        }

        private void sprPLAccount_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[3, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[4, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[6, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[7, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[8, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[9, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[10, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[11, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 6].Value)));
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[0, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[13, 6].Value)));
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[22, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[23, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[24, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[25, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[26, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[27, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[28, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[29, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[30, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[31, 6].Value)));
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[36, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[37, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[38, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[39, 6].Value)));
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[49, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[48, 6].Value)));
            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[53, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[52, 6].Value)));
            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[57, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[56, 6].Value)));
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[71, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[72, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[73, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[74, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[75, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[76, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[77, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[78, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[79, 6].Value)));
            sprPLAccount_Sheet1.Cells[86, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[85, 6].Value)));
            sprPLAccount_Sheet1.Cells[89, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[14, 6].Value)) - (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[15, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[16, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[17, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[18, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[19, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[20, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[32, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[40, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[41, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[42, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[43, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[44, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[45, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[46, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[50, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[54, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[58, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[59, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[60, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[61, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[62, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[63, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[64, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[65, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[66, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[67, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[68, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[69, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[80, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[81, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[86, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[87, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[88, 6].Value))));
            sprPLAccount_Sheet1.Cells[93, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[92, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[91, 6].Value)));
            sprPLAccount_Sheet1.Cells[95, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[89, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[93, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[94, 6].Value)));
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[95, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[96, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[97, 6].Value)));
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[98, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[99, 6].Value)));
            sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[102, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[103, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[104, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[105, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[106, 6].Value)));
            sprPLAccount_Sheet1.Cells[108, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[100, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[107, 6].Value)));
            sprPLAccount_Sheet1.Cells[119, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[111, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[112, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[113, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[114, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[115, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[116, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[117, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[118, 6].Value)));
            sprPLAccount_Sheet1.Cells[128, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[120, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[121, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[122, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[123, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[124, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[125, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[126, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[127, 6].Value)));
            if (blnAutoCalculate)
            {
                sprSchBP_Sheet1.Cells[42, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[94, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[94, 5].Value));
            }

            if (!Sec115BBA_115BABapp())
            {
                sprMAT_Sheet1.Cells[0, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[98, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[98, 5].Value));
            }

            sprMAT_Change(null, null);
        }

        private void sprSetoffBfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[17, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[17, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[17, 4].Value))));
        }

        private void sprSTCG_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            CalculateTotalCG();
        }

        private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchBA_Sheet1.RowCount += 1;
            }
        }

        private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTenantDetails_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchdFSI_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAG_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;
            }
        }
    }
}
