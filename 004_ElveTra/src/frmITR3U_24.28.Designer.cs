using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtOfShare.Text = "";
            txtCapitalBalance.Text = "";
            int i = 0;
            for (i = 0; i <= sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value));
            }
        }

        private void txtTotalSch10A_TextChanged(object sender, System.EventArgs e)
        {
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text));
        }

        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            int intRate = 0;
            if (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text != "")
            {
                if (e.Column == 0)
                {
                    switch (Conversions.ToString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text))
                    {
                        case "111A (STCG on shares where STT paid)":
                            {
                                intRate = 15;
                                break;
                            }
                        case "115AD (STCG for FIIs on securities where STT not paid)":
                            {
                                intRate = 30;
                                break;
                            }
                        case "112 proviso (LTCG on listed securities/ units without indexation)":
                            {
                                intRate = 10;
                                break;
                            }
                        case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                            {
                                intRate = 10;
                                break;
                            }
                        case "115AC (LTCG for non-resident on bonds/GDR)":
                            {
                                intRate = 10;
                                break;
                            }
                        case "115ACA (LTCG for an employee of specified company on GDR)":
                            {
                                intRate = 10;
                                break;
                            }
                        case "115AD (LTCG for FIIs on securities)":
                            {
                                intRate = 10;
                                break;
                            }
                        case "115E(b) - Income by way of long term capital gains":
                            {
                                intRate = 10;
                                break;
                            }
                        case "112 (LTCG on others)":
                            {
                                intRate = 20;
                                break;
                            }
                        case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                            {
                                intRate = 30;
                                break;
                            }
                        case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                            {
                                intRate = 10;
                                break;
                            }
                        case "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)":
                            {
                                intRate = 30;
                                break;
                            }
                        case "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)":
                            {
                                intRate = 30;
                                break;
                            }

                    }
                    sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(intRate / 100d);
                }
            }
        }

        private void cmdDetailsOfCoOwner_Click(object sender, System.EventArgs e)
        {
            if (grpITR2CoOwnProperty.Visible == false)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.Location = new Point(85, 168);
                grpITR2CoOwnProperty.Size = new Size(731, 229);
                grpITR2CoOwnProperty.BringToFront();
            }
            else
            {
                grpITR2CoOwnProperty.Visible = false;
            }
        }
        private void sprDOA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            double DebitBalInCurrPrevYr = 0d;
            short J = 2;
            do
            {
                sprDOA_Sheet1.Cells[3, J].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, J].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, J].Value);

                if (Conversion.Val(sprDOA_Sheet1.Cells[3, J].Value) < 0d)
                {
                    sprDOA_Sheet1.Cells[3, J].Value = 0;
                }

                DebitBalInCurrPrevYr = Conversion.Val(sprDOA_Sheet1.Cells[2, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, J].Value);
                sprDOA_Sheet1.Cells[6, J].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[4, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, J].Value) < 0d, 0, DebitBalInCurrPrevYr > 0d ? Conversion.Val(sprDOA_Sheet1.Cells[4, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, J].Value) - DebitBalInCurrPrevYr : Conversion.Val(sprDOA_Sheet1.Cells[4, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, J].Value)));

                if (Conversion.Val(sprDOA_Sheet1.Cells[6, J].Value) < 0d)
                    sprDOA_Sheet1.Cells[6, J].Value = 0;


                if (chkAutoCalculatrDEM.Checked & sprDOA_Sheet1.ActiveColumnIndex > 0)
                {
                    DOACalculation(e.Column);
                }

                sprDOA_Sheet1.Cells[9, J].Value = Conversion.Val(sprDOA_Sheet1.Cells[7, J].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, J].Value);
                sprDOA_Sheet1.Cells[11, J].Value = Conversion.Val(sprDOA_Sheet1.Cells[9, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, J].Value);
                if (Conversion.Val(sprDOA_Sheet1.Cells[14, J].Value) == 0d)
                {
                    if (Conversion.Val(sprDOA_Sheet1.Cells[6, J].Value) == 0d)
                        sprDOA_Sheet1.Cells[15, J].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, J].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, J].Value) < 0d, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, J].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, J].Value)));
                    else
                        sprDOA_Sheet1.Cells[15, J].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, J].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, J].Value) < 0d, 0, Conversion.Val(sprDOA_Sheet1.Cells[3, J].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, J].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, J].Value)));
                }
                else
                {
                    sprDOA_Sheet1.Cells[15, J].Value = 0;
                }
                J = (short)(J + 1);
            }
            while (J <= 7);
            sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
            Cal_DEP_DCG();

        }

        private void DPMCalculation(int intCol)
        {
            if (intCol == 1)
            {
                sprDPM_Sheet1.Cells[9, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value,
                    0.15)},(string[])null, (System.Type[])null, (bool[])null));

                sprDPM_Sheet1.Cells[10, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value,
                    0.075)},(string[])null, (System.Type[])null, (bool[])null));
            }

            if (intCol == 2)
            {
                sprDPM_Sheet1.Cells[9, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value,
                    0.30)},(string[])null, (System.Type[])null, (bool[])null));

                sprDPM_Sheet1.Cells[10, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value,
                    0.15)},(string[])null, (System.Type[])null, (bool[])null));
            }

            if (intCol == 3)
            {
                sprDPM_Sheet1.Cells[9, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value,
                    0.40)},(string[])null, (System.Type[])null, (bool[])null));
                sprDPM_Sheet1.Cells[10, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value,
                    0.20)},(string[])null, (System.Type[])null, (bool[])null));
            }

            if (intCol == 4)
            {
                sprDPM_Sheet1.Cells[9, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDPM_Sheet1.Cells[5, intCol].Value,
                    0.45)},(string[])null, (System.Type[])null, (bool[])null));
                sprDPM_Sheet1.Cells[10, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDPM_Sheet1.Cells[8, intCol].Value,
                    0.225)},(string[])null, (System.Type[])null, (bool[])null));
            }
        }

        private void DOACalculation(int intCol)
        {
            if (intCol == 2)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value,
                    0.05)},(string[])null, (System.Type[])null, (bool[])null));

                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value,
                    0.025)},(string[])null, (System.Type[])null, (bool[])null));
            }

            if (intCol == 3)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value,
                    0.1)},(string[])null, (System.Type[])null, (bool[])null));

                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value,
                    0.05)},(string[])null, (System.Type[])null, (bool[])null));
            }

            if (intCol == 4)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value,
                    0.4)},(string[])null, (System.Type[])null, (bool[])null));

                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value,
                    0.2)},(string[])null, (System.Type[])null, (bool[])null));
            }

            if (intCol == 5)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value,
                    0.1)},(string[])null, (System.Type[])null, (bool[])null));

                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value,
                    0.05)},(string[])null, (System.Type[])null, (bool[])null));
            }

            if (intCol == 6)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value,
                    0.25)},(string[])null, (System.Type[])null, (bool[])null));

                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value,
                    0.125)},(string[])null, (System.Type[])null, (bool[])null));
            }

            if (intCol == 7)
            {
                sprDOA_Sheet1.Cells[7, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value,
                    0.2)},(string[])null, (System.Type[])null, (bool[])null));

                sprDOA_Sheet1.Cells[8, intCol].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(System.Math), "Round", new object[] {
                    Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value,
                    0.1)},(string[])null, (System.Type[])null, (bool[])null));
            }
        }

    }
}
