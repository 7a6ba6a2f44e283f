using System;

using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        private void sprDPM_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double DPMLoss, DPM5LossCF;
            int i;
            for (i = 1; i <= 4; i++)
            {
                DPM5LossCF = 0;
                sprDPM_Sheet1.Cells[3, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[2, i].Value);
                if (Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) < 0)
                    sprDPM_Sheet1.Cells[3, i].Value = 0;
                DPMLoss = Conversion.Val(sprDPM_Sheet1.Cells[2, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[0, i].Value);
                sprDPM_Sheet1.Cells[6, i].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) < 0, 0, DPMLoss > 0 ? Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) - DPMLoss : Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value));
                if (Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) > 0)
                {
                    DPM5LossCF = Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value);
                }
                else
                {
                    sprDPM_Sheet1.Cells[6, i].Value = 0;

                    DPM5LossCF = Conversion.Val(sprDPM_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[4, i].Value);
                }

                if (chkAutoCalculatrDEM.Checked && sprDPM_Sheet1.ActiveColumnIndex > 0)
                    DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
                sprDPM_Sheet1.Cells[12, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[7, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[9, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, i].Value);
                sprDPM_Sheet1.Cells[14, i].Value = Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[13, i].Value);
                if (Conversion.Val(sprDPM_Sheet1.Cells[17, i].Value) == 0)
                {
                    if (Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) == 0)
                    {
                        sprDPM_Sheet1.Cells[18, i].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) - DPM5LossCF - Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value) < 0, 0, Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) - DPM5LossCF - Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value));
                    }
                    else
                    {
                        sprDPM_Sheet1.Cells[18, i].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value) < 0, 0, Conversion.Val(sprDPM_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDPM_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDPM_Sheet1.Cells[12, i].Value));
                    }
                }
                else
                {
                    sprDPM_Sheet1.Cells[18, i].Value = 0;
                }
            }

            Cal_DEP_DCG();
        }
        private void sprDOA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double DOALoss;
            int i;
            for (i = 2; i <= 7; i++)
            {
                sprDOA_Sheet1.Cells[3, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, i].Value);
                if (Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) < 0)
                    sprDOA_Sheet1.Cells[3, i].Value = 0;

                DOALoss = Conversion.Val(sprDOA_Sheet1.Cells[2, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, i].Value);

                sprDOA_Sheet1.Cells[6, i].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) < 0, 0, DOALoss > 0 ? Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - DOALoss : Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value));
                if (Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) < 0)
                    sprDOA_Sheet1.Cells[6, i].Value = 0;

                if (chkAutoCalculatrDEM.Checked && sprDOA_Sheet1.ActiveColumnIndex > 0)
                    DOACalculation(sprDOA_Sheet1.ActiveColumnIndex);
                sprDOA_Sheet1.Cells[9, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, i].Value);
                sprDOA_Sheet1.Cells[11, i].Value = Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, i].Value);

                if (Conversion.Val(sprDOA_Sheet1.Cells[14, i].Value) == 0)
                {
                    if (Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) == 0)
                    {
                        sprDOA_Sheet1.Cells[15, i].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) < 0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value));
                    }
                    else
                    {
                        sprDOA_Sheet1.Cells[15, i].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value) < 0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, i].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, i].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, i].Value));
                    }
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, i].Value = 0;
                }
            }
            sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();
        }
        private void Cal_DEP_DCG()
        {
            if (Conversion.Val(sprDPM_Sheet1.Cells[15, 1].Value) > 0)
            {
                sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 1].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 1].Value);
            }

            if (Conversion.Val(sprDPM_Sheet1.Cells[15, 2].Value) > 0)
            {
                sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 2].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 2].Value);
            }

            if (Conversion.Val(sprDPM_Sheet1.Cells[15, 3].Value) > 0)
            {
                sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 3].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 3].Value);
            }

            if (Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value) > 0)
            {
                sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 4].Value);
            }

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0)
            {
                sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value);
            }

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0)
            {
                sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value);
            }

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0)
            {
                sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value);
            }

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0)
            {
                sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value);
            }

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0)
            {
                sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value);
            }

            if (Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) != 0)
            {
                sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value);
            }
            else
            {
                sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value);
            }

            sprDCG_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);
            sprDCG_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);
            sprDCG_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);
            sprDCG_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 4].Value);
            sprDCG_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);
            sprDCG_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);
            sprDCG_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);
            sprDCG_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);
            sprDCG_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);
            sprDCG_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);
        }

        private void sprDCG_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSTCG_Sheet1.Cells[46, 4].Value = Conversion.Val(sprDCG_Sheet1.Cells[13, 2].Value);
        }

        private void sprDEP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[13, 2].Value);
        }
    }
}
