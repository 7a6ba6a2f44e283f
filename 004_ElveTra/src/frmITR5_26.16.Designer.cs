using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        // <summary>
        // Set off of Loss from Bussiness
        // </summary>
        // <remarks></remarks>
        private void sprBPSetOff_Change(object sender, ChangeEventArgs e)
        {
            double NetProfitLoss = Conversions.ToDouble(sprSchBP_Sheet1.Cells[110, 5].Value);
            BPSetOff(NetProfitLoss);
        }

		private void BPSetOff(double NetProfitLoss)
        {
            double PFTotal = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
            double PFSpecified = Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value);
            if (NetProfitLoss <= 0d)
            {
                sprBPSetOff_Sheet1.Cells[0, 3].Value = (object)(-Conversion.Val((object)NetProfitLoss));
                double Loss = Conversion.Val((object)(-Conversion.Val((object)NetProfitLoss)));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = (object)Loss;
                if (PFTotal > 0d)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = (object)Conversion.Val((object)PFTotal);
                    if (Loss >= PFTotal)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = (object)PFTotal;
                        Loss -= PFTotal;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = (object)Loss;
                        Loss = 0.0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }

                if (PFSpecified > 0.0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = (object)Conversion.Val((object)PFSpecified);
                    if (Loss > 0.0)
                    {
                        if (Loss >= PFSpecified)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = (object)PFSpecified;
                            Loss -= PFSpecified;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = (object)Loss;
                            Loss = 0.0;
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

                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0.0), (object)0, sprSchBP_Sheet1.Cells[110, 5].Value));
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0.0)
                {
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                }

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0.0)
                {
                    txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);
                }

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) > 0.0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = (object) 0;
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
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0.0), (object)0, sprSchBP_Sheet1.Cells[110, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0.0), (object)0, sprSchBP_Sheet1.Cells[116, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0.0), (object)0, sprSchBP_Sheet1.Cells[123, 5].Value));
                sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpeculativeBusiness.Text));
                sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpecifiedBusiness.Text));
                if (Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) > 0.0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = (object)Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value);
                    txtBPLoss.Text = Conversions.ToString(0);
                }
                else
                {
                    sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = (object) 0;
                    txtBPLoss.Text = Conversions.ToString(-Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value));
                }
            }

            txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject((object)Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value), Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0.0), (object)0, (object)Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value))), Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0.0), (object)0, (object)Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value))));
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value =
                    (object) Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = (object) 0;
            }

            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0.0)
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = (object)Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = (object) 0;
            }
        }


        /// <summary>
        /// Depreciation Calculation for Plant and Machinery
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        /// <remarks></remarks>
        private void sprDPM_Change(object sender, ChangeEventArgs e)
        {
            double ExcessAmount;
            short Counter = 1;
            do
            {
                double NetAmount = 0.0;
                sprDPM_Sheet1.Cells[2, (int) Counter].Value =
                    (object) (Conversion.Val(sprDPM_Sheet1.Cells[0, (int) Counter].Value) +
                              Conversion.Val(sprDPM_Sheet1.Cells[1, (int) Counter].Value));
                sprDPM_Sheet1.Cells[5, (int) Counter].Value =
                    (object) (Conversion.Val(sprDPM_Sheet1.Cells[2, (int) Counter].Value) +
                              Conversion.Val(sprDPM_Sheet1.Cells[3, (int) Counter].Value) -
                              Conversion.Val(sprDPM_Sheet1.Cells[4, (int) Counter].Value));
                if (Conversion.Val(sprDPM_Sheet1.Cells[5, (int) Counter].Value) < 0.0)
                {
                    sprDPM_Sheet1.Cells[5, (int) Counter].Value = (object) 0;
                }

                ExcessAmount = Conversion.Val(sprDPM_Sheet1.Cells[4, (int) Counter].Value) -
                               Conversion.Val(sprDPM_Sheet1.Cells[3, (int) Counter].Value) -
                               Conversion.Val(sprDPM_Sheet1.Cells[2, (int) Counter].Value);
                sprDPM_Sheet1.Cells[8, (int) Counter].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(
                    (Conversion.Val(sprDPM_Sheet1.Cells[6, (int) Counter].Value) -
                     Conversion.Val(sprDPM_Sheet1.Cells[7, (int) Counter].Value) < 0.0), (object) 0,
                    ExcessAmount <= 0.0
                        ? Conversion.Val(sprDPM_Sheet1.Cells[6, (int) Counter].Value) -
                          Conversion.Val(sprDPM_Sheet1.Cells[7, (int) Counter].Value)
                        : Conversion.Val(sprDPM_Sheet1.Cells[6, (int) Counter].Value) -
                          Conversion.Val(sprDPM_Sheet1.Cells[7, (int) Counter].Value) - ExcessAmount));

                if (Conversion.Val(sprDPM_Sheet1.Cells[8, (int) Counter].Value) > 0.0)
                {
                    NetAmount = Conversion.Val(sprDPM_Sheet1.Cells[8, (int) Counter].Value);
                }
                else
                {
                    sprDPM_Sheet1.Cells[8, (int) Counter].Value = (object) 0;
                    NetAmount = Conversion.Val(sprDPM_Sheet1.Cells[7, (int) Counter].Value) -
                            Conversion.Val(sprDPM_Sheet1.Cells[6, (int) Counter].Value);
                }

                if (chkAutoCalculatrDEM.Checked & (sprDPM_Sheet1.ActiveColumnIndex > 0))
                {
                    DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
                }

                sprDPM_Sheet1.Cells[14, (int) Counter].Value = (object) (Conversion.Val(sprDPM_Sheet1.Cells[9, (int) Counter].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, (int) Counter].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, (int) Counter].Value) + Conversion.Val(sprDPM_Sheet1.Cells[12, (int) Counter].Value) + Conversion.Val(sprDPM_Sheet1.Cells[13, (int) Counter].Value));
                sprDPM_Sheet1.Cells[16, (int) Counter].Value = (object) (Conversion.Val(sprDPM_Sheet1.Cells[14, (int) Counter].Value) - Conversion.Val(sprDPM_Sheet1.Cells[15, (int) Counter].Value));
                if (Conversion.Val(sprDPM_Sheet1.Cells[19, (int) Counter].Value) == 0.0)
                {
                    if (Conversion.Val(sprDPM_Sheet1.Cells[8, (int) Counter].Value) == 0.0)
                    {
                        sprDPM_Sheet1.Cells[20, (int) Counter].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(sprDPM_Sheet1.Cells[5, (int) Counter].Value) - NetAmount - Conversion.Val(sprDPM_Sheet1.Cells[14, (int) Counter].Value) < 0.0), (object) 0, Conversion.Val(sprDPM_Sheet1.Cells[5, (int) Counter].Value) - NetAmount - Conversion.Val(sprDPM_Sheet1.Cells[14, (int) Counter].Value)));
                    }
                    else
                    {
                        sprDPM_Sheet1.Cells[20, (int) Counter].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(sprDPM_Sheet1.Cells[5, (int) Counter].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, (int) Counter].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, (int) Counter].Value) < 0.0), (object) 0, Conversion.Val(sprDPM_Sheet1.Cells[5, (int) Counter].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, (int) Counter].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, (int) Counter].Value)));
                    }
                }
                else
                {
                    sprDPM_Sheet1.Cells[20, (int) Counter].Value = (object) 0;
                }

                Counter = checked((short) unchecked(Counter + 1));
            }
            while (Counter <= 4);
            Cal_DEP_DCG();
        }

        /// <summary>
        /// Deduction on Other Assist.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        /// <remarks></remarks>
        private void sprDOA_Change(object sender, ChangeEventArgs e)
        {

            short Counter = 2;
            do
            {
                sprDOA_Sheet1.Cells[3, (int) Counter].Value = (object) (Conversion.Val(sprDOA_Sheet1.Cells[0, (int) Counter].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, (int) Counter].Value));
                if (Conversion.Val(sprDOA_Sheet1.Cells[3, (int) Counter].Value) < 0.0)
                {
                    sprDOA_Sheet1.Cells[3, (int) Counter].Value = (object) 0;
                }

                double Difference = Conversion.Val(sprDOA_Sheet1.Cells[2, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, (int) Counter].Value);
                double ExcessAmount = Difference - Conversion.Val(sprDOA_Sheet1.Cells[0, (int) Counter].Value);
                sprDOA_Sheet1.Cells[6, (int) Counter].Value = RuntimeHelpers.GetObjectValue(
                    Interaction.IIf(
                        (Conversion.Val(sprDOA_Sheet1.Cells[4, (int) Counter].Value) -
                         Conversion.Val(sprDOA_Sheet1.Cells[5, (int) Counter].Value) < 0.0), (object) 0,
                        ExcessAmount <= 0.0
                            ? Conversion.Val(sprDOA_Sheet1.Cells[4, (int) Counter].Value) -
                              Conversion.Val(sprDOA_Sheet1.Cells[5, (int) Counter].Value)
                            : Conversion.Val(sprDOA_Sheet1.Cells[4, (int) Counter].Value) -
                              Conversion.Val(sprDOA_Sheet1.Cells[5, (int) Counter].Value) - ExcessAmount));
                if (Conversion.Val(sprDOA_Sheet1.Cells[6, (int) Counter].Value) < 0.0)
                {
                    sprDOA_Sheet1.Cells[6, (int) Counter].Value = (object) 0;
                }

                if (chkAutoCalculatrDEM.Checked & (sprDOA_Sheet1.ActiveColumnIndex > 0))
                {
                    DOACalculation(e.Column);
                }

                sprDOA_Sheet1.Cells[9, (int) Counter].Value = (object) (Conversion.Val(sprDOA_Sheet1.Cells[7, (int) Counter].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, (int) Counter].Value));
                sprDOA_Sheet1.Cells[11, (int) Counter].Value = (object) (Conversion.Val(sprDOA_Sheet1.Cells[9, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, (int) Counter].Value));
                if (Conversion.Val(sprDOA_Sheet1.Cells[14, (int) Counter].Value) == 0.0)
                {
                    if (Conversion.Val(sprDOA_Sheet1.Cells[6, (int) Counter].Value) == 0.0)
                    {
                        sprDOA_Sheet1.Cells[15, (int) Counter].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(sprDOA_Sheet1.Cells[3, (int) Counter].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, (int) Counter].Value) < 0.0), (object) 0, Conversion.Val(sprDOA_Sheet1.Cells[3, (int) Counter].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, (int) Counter].Value)));
                    }
                    else
                    {
                        sprDOA_Sheet1.Cells[15, (int) Counter].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(sprDOA_Sheet1.Cells[3, (int) Counter].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, (int) Counter].Value) < 0.0), (object) 0, Conversion.Val(sprDOA_Sheet1.Cells[3, (int) Counter].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, (int) Counter].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, (int) Counter].Value)));
                    }
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, (int) Counter].Value = (object) 0;
                }

                Counter = checked((short) unchecked(Counter + 1));
            }
            while (Counter <= 7);
            sprDOA_Sheet1.Cells[15, 1].Value = (object) Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();
        }
    }
}
