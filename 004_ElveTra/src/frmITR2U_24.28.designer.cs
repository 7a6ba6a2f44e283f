using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2CoOwnerProp;
        }

        private void sprSTCG1_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG1;
        }

        private void sprSTCG2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG2;
        }

        private void sprDeduct7_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct7;
        }

        private void sprDeduct8_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text = "";
            if (sprDeduct8_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                text = sprDeduct8_Sheet1.Cells[e.Row, 2].Text;
                sprDeduct8_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprDeduct8_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprDeduct8_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct8;
        }

        private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTenantDetails;
        }

        private void sprLTCG_Change(object sender, ChangeEventArgs e)
        {
            if (!blnLoadFormITR)
            {
                CalculateTotalCG();
            }
        }

        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            switch (e.Row)
            {
                case 92:
                    pnlLTCG7.Location = new Point(10, 350);
                    pnlLTCG7.Visible = true;
                    pnlLTCG7.BringToFront();
                    pnlLTCG7.Size = new Size(780, 120);
                    break;
                case 99:
                    pnlLTCG8.Location = new Point(10, 350);
                    pnlLTCG8.Visible = true;
                    pnlLTCG8.BringToFront();
                    pnlLTCG8.Size = new Size(1000, 200);
                    break;
                default:
                    TabPage15.Controls.Add(grbITRDetails);
                    grbITRDetails.BringToFront();
                    grbITRDetails.Visible = true;
                    ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, 2].Tag);
                    ITRDetailsSheet();
                    break;
            }
        }

        private void sprLTCG_MouseEnter(object sender, EventArgs e)
        {
            sprLTCG.Height = 700;
        }

        private void sprSTCG_MouseEnter(object sender, EventArgs e)
        {
            sprSTCG.Height = 700;
        }

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                BackgroundWorker backgroundWorker = new BackgroundWorker();
                backgroundWorker.DoWork += new DoWorkEventHandler(bwDitLogin_DoWork);
                backgroundWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bwDitLogin_RunWorkerCompleted);
                backgroundWorker.RunWorkerAsync();
            }
        }

        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSchITR2FAA);
        }

        private void sprITR2SchFAB_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAB);
        }

        private void sprITR2SchFAC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAC);
        }

        private void sprITR2SchFAC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAC);
        }

        private void sprITR2SchFAD_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAD);
        }

        private void sprITR2SchFAF_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAF);
        }

        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                string text = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAG);
        }

        private void spr80GA_CellClick(object sender, CellClickEventArgs e)
        {
        }

        private void sprSalary_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSalary;
        }

        private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHouseProperty;
        }

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSOther;
        }

        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }

        private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprTDS16_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16;
        }

        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }

        private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void sprMinorIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprMinorIncome;
        }

        private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA2;
        }

        private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA3;
        }

        private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA4;
        }

        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }

        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }

        private void sprITR2SchFAE_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (e.Column == 10)
            {
                string text = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                if (text.Contains("-"))
                {
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
                }
                else
                {
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
                }
                SendKeys.Send("{Tab}");
            }
        }

        private void sprITR2SchFAE_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void sprTDS16_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16);
        }

        private void sprTDS16_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16);
        }

        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16A);
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS26QB);
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTCS);
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                sprHouseProperty_Change(null, null);
            }
            else
            {
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                string name = TPITRMod1.activeSpread.Name;
                switch (name)
                {
                    case "sprSalary":
                        sprSalary_Change(null, null);
                        break;
                    case "sprOtherAllowanceDetails":
                        sprOtherAllowanceDetails_Change(null, null);
                        break;
                    case "sprOSOther":
                        sprOSOther_Change(null, null);
                        break;
                    case "sprDTAA":
                        spros2_Change(null, null);
                        break;
                    case "spr80GA":
                        spr80GA_Change(null, null);
                        break;
                    case "sprOS2":
                        spros2_Change(null, null);
                        break;
                    case "spr80GB":
                        spr80GB_Change(null, null);
                        break;
                    case "spr80GC":
                        spr80GC_Change(null, null);
                        break;
                    case "spr80GD":
                        spr80GD_Change(null, null);
                        break;
                    case "sprIncChargebleIT3":
                        sprIncChargebleIT3_Change(null, null);
                        break;
                    case "sprAdvanceTax":
                        sprAdvanceTax_Change(null, null);
                        break;
                    case "sprTDS16":
                        sprTDS16_Change(null, null);
                        break;
                    case "sprTDS16A":
                        sprTDS16A_Change(null, null);
                        break;
                    case "sprTDS26QB":
                        sprTDS26QB_Change(null, null);
                        break;
                    case "sprITR2SchdTR":
                        sprITR2SchdTR_Change(null, null);
                        break;
                    case "sprCG112A":
                        sprCG112A_Change(null, null);
                        break;
                    case "sprCG115AD":
                        sprCG115AD_Change(null, null);
                        break;
                    case "sprCGDeduction54":
                        sprCGDeduction54_Change(null, null);
                        break;
                    case "sprCGDeduction54B":
                        sprCGDeduction54B_Change(null, null);
                        break;
                    case "sprCGDeduction54F":
                        sprCGDeduction54F_Change(null, null);
                        break;
                    case "sprCGDeduction115F":
                        sprCGDeduction115F_Change(null, null);
                        break;
                    case "sprPTI":
                        sprPTI_Change(null, null);
                        break;
                    case "sprVDA":
                        sprVDA_Change(null, null);
                        break;
                    case "spr80GGC":
                        spr80GGC_Change(null, null);
                        break;
                    case "sprOtherExemptDetails":
                        sprOtherExemptDetails_Change(null, null);
                        break;
                    case "sprEmtDTAA":
                        sprEmtDTAA_Change(null, null);
                        break;
                }
            }
        }
	}
}
