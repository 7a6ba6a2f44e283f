using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private void sprDPM_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double C;
            double z;
            short j = 1;
            do
            {
                z = 0;
                sprDPM_Sheet1.Cells[2, j].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, j].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, j].Value);
                sprDPM_Sheet1.Cells[5, j].Value = Conversion.Val(sprDPM_Sheet1.Cells[2, j].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[4, j].Value);
                if (Conversion.Val(sprDPM_Sheet1.Cells[5, j].Value) < 0)
                {
                    sprDPM_Sheet1.Cells[5, j].Value = 0;
                }
                C = Conversion.Val(sprDPM_Sheet1.Cells[4, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[3, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[2, j].Value);
                sprDPM_Sheet1.Cells[8, j].Value = RuntimeHelpers.GetObjectValue((Conversion.Val(sprDPM_Sheet1.Cells[6, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, j].Value) < 0 ? (object)0 : C > 0 ? Conversion.Val(sprDPM_Sheet1.Cells[6, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, j].Value) - C : Conversion.Val(sprDPM_Sheet1.Cells[6, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, j].Value)));
                if (Conversion.Val(sprDPM_Sheet1.Cells[8, j].Value) > 0)
                {
                    z = Conversion.Val(sprDPM_Sheet1.Cells[8, j].Value);
                }
                else
                {
                    sprDPM_Sheet1.Cells[8, j].Value = 0;
                    z = Conversion.Val(sprDPM_Sheet1.Cells[7, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[6, j].Value);
                }
                if (chkAutoCalculatrDEM.Checked & sprDPM_Sheet1.ActiveColumnIndex > 0)
                {
                    DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
                }
                sprDPM_Sheet1.Cells[14, j].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, j].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, j].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, j].Value) + Conversion.Val(sprDPM_Sheet1.Cells[12, j].Value) + Conversion.Val(sprDPM_Sheet1.Cells[13, j].Value);
                sprDPM_Sheet1.Cells[16, j].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[15, j].Value);
                if (Conversion.Val(sprDPM_Sheet1.Cells[19, j].Value) == 0)
                {
                    if (Conversion.Val(sprDPM_Sheet1.Cells[8, j].Value) == 0)
                    {
                        sprDPM_Sheet1.Cells[20, j].Value = RuntimeHelpers.GetObjectValue((Conversion.Val(sprDPM_Sheet1.Cells[5, j].Value) - z - Conversion.Val(sprDPM_Sheet1.Cells[14, j].Value) < 0 ? (object)0 : Conversion.Val(sprDPM_Sheet1.Cells[5, j].Value) - z - Conversion.Val(sprDPM_Sheet1.Cells[14, j].Value)));
                    }
                    else
                    {
                        sprDPM_Sheet1.Cells[20, j].Value = RuntimeHelpers.GetObjectValue((Conversion.Val(sprDPM_Sheet1.Cells[5, j].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, j].Value) < 0 ? (object)0 : Conversion.Val(sprDPM_Sheet1.Cells[5, j].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, j].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, j].Value)));
                    }
                }
                else
                {
                    sprDPM_Sheet1.Cells[20, j].Value = 0;
                }
                j = checked((short)(j + 1));
            }
            while (j <= 4);
            Cal_DEP_DCG();
        }
    }
}
