using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Set Limit and Provisions
            int lVar = Convert.ToInt32(sprBfCfLosses_Sheet1.ColumnCount - 1);
            short lCtr = 2;
            short lCtr1;
            while (lCtr <= lVar)
            {
                switch (lCtr)
                {
                    case 3:
                    case 4:
                    case 5:
                        {
                            var loopTo = Conversions.ToShort(14);
                            for (lCtr1 = 0; lCtr1 <= loopTo; lCtr1++)
                                sprBfCfLosses_Sheet1.Cells[lCtr1, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[lCtr1, 3].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[lCtr1, 4].Value));

                            lCtr = 5;

                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, lCtr].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value));
                            }
                            else
                            {
                                var v_current_year = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value);
                                sprBfCfLosses_Sheet1.Cells[18, 5].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) - v_current_year);

                            }
                            break;
                        }

                    case 6:
                    case 10:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, lCtr].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, lCtr].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, lCtr].Value));
                            }
                            else
                            {
                                var v_house_current_year = Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value);
                                sprBfCfLosses_Sheet1.Cells[18, lCtr].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, lCtr].Value) - v_house_current_year);
                            }

                            break;
                        }

                    case 7:
                        {
                            // short term capital gain FY4
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, lCtr].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, lCtr].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, lCtr].Value));
                            }
                            else
                            {
                                var v_stcg_fy4 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value);
                                sprBfCfLosses_Sheet1.Cells[18, lCtr].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, lCtr].Value) - v_stcg_fy4);
                            }

                            break;
                        }

                    case 8:
                    case 9:
                        {
                            // long term capital loss
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, lCtr].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, lCtr].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, lCtr].Value));
                            }
                            else
                            {
                                var v_ltcg_fy2 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value);
                                sprBfCfLosses_Sheet1.Cells[18, lCtr].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, lCtr].Value) - v_ltcg_fy2);
                            }

                            break;
                        }

                    default:
                        {
                            if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) > Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, lCtr].Value))
                            {
                                sprBfCfLosses_Sheet1.Cells[18, lCtr].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, lCtr].Value));
                            }
                            else
                            {
                                var v_lcvty4 = Conversion.Val(sprBfCfLosses_Sheet1.Cells[5, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value);
                                sprBfCfLosses_Sheet1.Cells[18, lCtr].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, lCtr].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, lCtr].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, lCtr].Value) - v_lcvty4);
                            }

                            break;
                        }
                }

                lCtr++;
            }

            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 2].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 7].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 9].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 10].Value));
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex > 0)
            {
                TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
            }
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
            {
                TabControl1.SelectTab(TabControl1.SelectedIndex + 1);
            }
        }

        private void btnTenantDetails_Click(object sender, EventArgs e)
        {
            if (grbTenant.Visible == false)
            {
                grbTenant.Visible = true;
                grbTenant.Location = new Point(85, 168);
                grbTenant.Size = new Size(731, 229);
                grbTenant.BringToFront();
            }
            else
            {
                grbTenant.Visible = false;
            }
        }

        private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e)
        {
            ElveTra.TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchdFSI_Sheet1.AddRows((int)sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchdFSI_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string s;
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                s = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprITR2SchdFSI_KeyDown(object sender, KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string s;
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    s = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
                }
            }
        }

        private void sprITR2SchdFSI_KeyUp(object sender, KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string s;
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    s = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
                }
            }
        }

        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string s;
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string s;
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprITR2SchFAB_KeyDown(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }

        }

        private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }

        }

        private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }

        private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
        {
            string s;
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }
}
