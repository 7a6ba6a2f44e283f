using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{
        private void BPSetOff(double NetProfitLoss)
        {
            double AllowSPECLose = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
            double AllowNonSPECLose = Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value);
            if (NetProfitLoss <= 0)
            {
                sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss);
                double BusLoss = Conversion.Val(-Conversion.Val(NetProfitLoss));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = BusLoss;
                if (AllowSPECLose > 0)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(AllowSPECLose);
                    if (BusLoss >= AllowSPECLose)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = AllowSPECLose;
                        BusLoss = BusLoss - AllowSPECLose;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = BusLoss;
                        BusLoss = 0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }
                if (AllowNonSPECLose > 0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(AllowNonSPECLose);
                    if (BusLoss > 0)
                    {
                        if (BusLoss >= AllowNonSPECLose)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = AllowNonSPECLose;
                            BusLoss = BusLoss - AllowNonSPECLose;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = BusLoss;
                            BusLoss = 0;
                        }
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                }

                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[110, 5].Value));

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0)
                {
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                }

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0)
                {
                    txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);
                }

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) > 0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
                    txtBPLoss.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value));
                }
                else
                {
                    txtBPLoss.Text = Conversions.ToString(0);
                }
            }
            else
            {
                sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[110, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[116, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[123, 5].Value));
                sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpeculativeBusiness.Text));
                sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpecifiedBusiness.Text));
                if (Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) > 0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value);
                    txtBPLoss.Text = Conversions.ToString(0);
                }
                else
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
                    txtBPLoss.Text = Conversions.ToString(-Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value));
                }
            }

            txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value))), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value))));

            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
            }

            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = 0;
            }
        }

        private void sprDPM_Change(object sender, ChangeEventArgs e)
        {
            double DebitBalance = 0;
            short DPM = 1;

            do
            {
                DebitBalance = 0;
                sprDPM_Sheet1.Cells[2, DPM].Value = Conversion.Val(sprDPM_Sheet1.Cells[0, DPM].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, DPM].Value);
                sprDPM_Sheet1.Cells[5, DPM].Value = Conversion.Val(sprDPM_Sheet1.Cells[2, DPM].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[4, DPM].Value);

                if (Conversion.Val(sprDPM_Sheet1.Cells[5, DPM].Value) < 0)
                {
                    sprDPM_Sheet1.Cells[5, DPM].Value = 0;
                }

                double Balance = Conversion.Val(sprDPM_Sheet1.Cells[4, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[3, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[2, DPM].Value);
                sprDPM_Sheet1.Cells[8, DPM].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[6, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, DPM].Value) < 0, 0, Balance > 0 ? Conversion.Val(sprDPM_Sheet1.Cells[6, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, DPM].Value) - Balance : Conversion.Val(sprDPM_Sheet1.Cells[6, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, DPM].Value));

                if (Conversion.Val(sprDPM_Sheet1.Cells[8, DPM].Value) > 0)
                {
                    DebitBalance = Conversion.Val(sprDPM_Sheet1.Cells[8, DPM].Value);
                }
                else
                {
                    sprDPM_Sheet1.Cells[8, DPM].Value = 0;
                    DebitBalance = Conversion.Val(sprDPM_Sheet1.Cells[7, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[6, DPM].Value);
                }
                if (Conversion.Val(sprDPM_Sheet1.ActiveColumnIndex + 1) > 1 && chkAutoCalculatrDEM.Checked == true)
                {
                    DPMCalculation((int)sprDPM_Sheet1.ActiveColumnIndex);
                }

                sprDPM_Sheet1.Cells[14, DPM].Value = Conversion.Val(sprDPM_Sheet1.Cells[9, DPM].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, DPM].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, DPM].Value) + Conversion.Val(sprDPM_Sheet1.Cells[12, DPM].Value) + Conversion.Val(sprDPM_Sheet1.Cells[13, DPM].Value);
                sprDPM_Sheet1.Cells[16, DPM].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[15, DPM].Value);

                if (Conversion.Val(sprDPM_Sheet1.Cells[19, DPM].Value) == 0)
                {
                    if (Conversion.Val(sprDPM_Sheet1.Cells[8, DPM].Value) == 0)
                    {
                        sprDPM_Sheet1.Cells[20, DPM].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[5, DPM].Value) - DebitBalance - Conversion.Val(sprDPM_Sheet1.Cells[14, DPM].Value) < 0, 0, Conversion.Val(sprDPM_Sheet1.Cells[5, DPM].Value) - DebitBalance - Conversion.Val(sprDPM_Sheet1.Cells[14, DPM].Value));
                    }
                    else
                    {
                        sprDPM_Sheet1.Cells[20, DPM].Value = Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[5, DPM].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, DPM].Value) < 0, 0, Conversion.Val(sprDPM_Sheet1.Cells[5, DPM].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, DPM].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, DPM].Value));
                    }
                }
                else
                {
                    sprDPM_Sheet1.Cells[20, DPM].Value = 0;
                }

                DPM = (short)unchecked(DPM + 1);
            }
            while (DPM <= 4);
            Cal_DEP_DCG();
        }

        private void sprDOA_Change(object sender, ChangeEventArgs e)
        {
            short DOA = 2;
            do
            {
                sprDOA_Sheet1.Cells[3, DOA].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, DOA].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, DOA].Value);
                if (Conversion.Val(sprDOA_Sheet1.Cells[3, DOA].Value) < 0)
                {
                    sprDOA_Sheet1.Cells[3, DOA].Value = 0;
                }

                double Balance = Conversion.Val(sprDOA_Sheet1.Cells[2, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, DOA].Value);
                sprDOA_Sheet1.Cells[6, DOA].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[4, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, DOA].Value) < 0, 0, Balance > 0 ? Conversion.Val(sprDOA_Sheet1.Cells[4, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, DOA].Value) - Balance : Conversion.Val(sprDOA_Sheet1.Cells[4, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, DOA].Value));

                if (Conversion.Val(sprDOA_Sheet1.Cells[6, DOA].Value) < 0)
                {
                    sprDOA_Sheet1.Cells[6, DOA].Value = 0;
                }

                  if (Conversion.Val(sprDOA_Sheet1.ActiveColumnIndex + 1) > 1 & chkAutoCalculatrDEM.Checked == true)
                {
                    DOACalculation((int)e.Column);
                }

                sprDOA_Sheet1.Cells[9, DOA].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, DOA].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, DOA].Value);
                sprDOA_Sheet1.Cells[11, DOA].Value = Conversion.Val(sprDOA_Sheet1.Cells[9, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, DOA].Value);

                if (Conversion.Val(sprDOA_Sheet1.Cells[14, DOA].Value) == 0)
                {
                    if (Conversion.Val(sprDOA_Sheet1.Cells[6, DOA].Value) == 0)
                    {
                        sprDOA_Sheet1.Cells[15, DOA].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, DOA].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, DOA].Value) < 0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, DOA].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, DOA].Value));
                    }
                    else
                    {
                        sprDOA_Sheet1.Cells[15, DOA].Value = Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, DOA].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, DOA].Value) < 0, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, DOA].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, DOA].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, DOA].Value));
                    }
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, DOA].Value = 0;
                }

                DOA = (short)unchecked(DOA + 1);
            }
            while (DOA <= 7);

            sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();
        }
    }
}
