using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
public partial class frmITR2U_24 : Form
{

    private void sprSalary_ButtonClicked(object sender, EditorNotifyEventArgs e)
    {
        switch (e.Column)
        {
            case 3:
                {
                    grbSal171.Visible = true;
                    grbSal171.Location = new System.Drawing.Point(3, 344);
                    grbSal171.Size = (Size)new System.Drawing.Point(724, 181);
                    break;
                }
            case 5:
                {
                    grbSal172.Visible = true;
                    grbSal172.Location = new System.Drawing.Point(3, 344);
                    grbSal172.Size = (Size)new System.Drawing.Point(724, 181);
                    break;
                }
            case 7:
                {
                    grbSal173.Visible = true;
                    grbSal173.Location = new System.Drawing.Point(3, 344);
                    grbSal173.Size = (Size)new System.Drawing.Point(724, 181);
                    break;
                }

            case 9:
                {
                    TabPage4.Controls.Add(grbITRDetails);
                    grbITRDetails.BringToFront();
                    grbITRDetails.Visible = true;
                    ITRDetailsTag = "Sal_89A";
                    ITRDetailsSheet();
                    break;
                }
        }
    }

    private void sprsal171_Change(object sender, ChangeEventArgs e)
    {
        for (int i = 0, loopTo = sprSalary_Sheet1.NonEmptyRowCount - 1;
             i <= loopTo;
             i++)
            sprSalary_Sheet1.Cells[(int)i, 2].Value = 0;
        for (int i = 0, loopTo1 = sprsal171_Sheet1.NonEmptyRowCount - 1;
             i <= loopTo1;
             i++)
        {
            int intRowNum;
            intRowNum = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprsal171_Sheet1.Cells[(int)i, 0].Value)) - 1.0);
            if (intRowNum >= 0)
            {
                sprSalary_Sheet1.Cells[intRowNum, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[intRowNum, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprsal171_Sheet1.Cells[(int)i, 2].Value));
            }
        }

        sprSalary_Change((object)null, null);
    }

    private void sprsal172_Change(object sender, ChangeEventArgs e)
    {
        for (int i = 0, loopTo = sprSalary_Sheet1.NonEmptyRowCount - 1;
             i <= loopTo;
             i++)
            sprSalary_Sheet1.Cells[(int)i, 4].Value = 0;
        for (int i = 0, loopTo1 = sprSal172_Sheet1.NonEmptyRowCount - 1;
             i <= loopTo1;
             i++)
        {
            int intRowNum;
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[(int)i, 0].Value)) == 0.0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[(int)i, 0].Value)) > sprSalary_Sheet1.NonEmptyRowCount)
            {
                intRowNum = 0;
            }
            else
            {
                intRowNum = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[(int)i, 0].Value)) - 1.0);
            }

            sprSalary_Sheet1.Cells[intRowNum, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[intRowNum, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[(int)i, 2].Value));
        }

        sprSalary_Change((object)null, null);
    }

    private void sprsal173_Change(object sender, ChangeEventArgs e)
    {
        for (int i = 0, loopTo = sprSalary_Sheet1.NonEmptyRowCount - 1;
             i <= loopTo;
             i++)
            sprSalary_Sheet1.Cells[(int)i, 6].Value = 0;
        for (int i = 0, loopTo1 = sprSal173_Sheet1.NonEmptyRowCount - 1;
             i <= loopTo1;
             i++)
        {
            int intRowNum;
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[(int)i, 0].Value)) == 0.0 | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[(int)i, 0].Value)) > sprSalary_Sheet1.NonEmptyRowCount)
            {
                intRowNum = 0;
            }
            else
            {
                intRowNum = (int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[(int)i, 0].Value)) - 1.0);
            }

            sprSalary_Sheet1.Cells[intRowNum, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[intRowNum, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[(int)i, 2].Value));
        }

        sprSalary_Change((object)null, null);
    }

    private void btnSal171_Click(object sender, EventArgs e)
    {
        grbSal171.Visible = false;
        grbSal172.Visible = false;
        grbSal173.Visible = false;
        sprsal171_Change((object)null, null);
    }

    private void btnSal172_Click(object sender, EventArgs e)
    {
        grbSal171.Visible = false;
        grbSal172.Visible = false;
        grbSal173.Visible = false;
        sprsal172_Change((object)null, null);
    }

    private void btnSal173_Click(object sender, EventArgs e)
    {
        grbSal171.Visible = false;
        grbSal172.Visible = false;
        grbSal173.Visible = false;
        sprsal173_Change((object)null, null);
    }

    private void sprSTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
    {
        if (e.Row == 13)
        {
            grbSTCGBuyer.BringToFront();
            grbSTCGBuyer.Visible = true;
            grbSTCGBuyer.Location = new System.Drawing.Point(99, 94);
            grbSTCGBuyer.Size = (Size)new System.Drawing.Point(945, 144);
        }
    }

    private void btnSTCGLand_Click(object sender, EventArgs e)
    {
        grbSTCGBuyer.Visible = false;
    }

    private void sprLTCGDeduct1_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprLTCGDeduct1_Sheet1.RowCount += 1;
        }
    }

    private void btnLTCG1_Click(object sender, EventArgs e)
    {
        for (int j = 4, loopTo = sprLTCGLand_Sheet1.ColumnCount - 1;
             j <= loopTo;
             j++)
        {
            var btn = new ButtonCellType();
            double dblTotalCost = 0d;
            for (int i = 0, loopTo1 = sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1;
                 i <= loopTo1;
                 i++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprLTCGDeduct1_Sheet1.Cells[i, 0].Value, j - 3, false))
                {
                    dblTotalCost = (dblTotalCost + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGDeduct1_Sheet1.Cells[i, 2].Value)));
                }
            }

            if (dblTotalCost == 0.0)
            {
                btn.Text = "Details";
                sprLTCGLand_Sheet1.Cells[12, j].CellType = btn;
                sprLTCGLand_Sheet1.Cells[12, j].Value = 0;
            }
            else
            {
                btn.Text = Conversions.ToString(dblTotalCost);
                sprLTCGLand_Sheet1.Cells[12, j].CellType = btn;
                sprLTCGLand_Sheet1.Cells[12, j].Value = dblTotalCost;
            }
        }

        pnlLTCG1.Visible = false;
        sprLTCGLand_Change((object)null, null);
    }

    private void sprLTCGLand_ButtonClicked(object sender, EditorNotifyEventArgs e)
    {
        if (e.Row == 12)
        {
            pnlLTCG1.Visible = true;
            pnlLTCG1.BringToFront();
            pnlLTCG1.Location = new System.Drawing.Point(99, 94);
            pnlLTCG1.Size = (Size)new System.Drawing.Point(400, 100);
        }
        else if (e.Row == 14)
        {
            grbLTCGBuyer.Visible = true;
            grbLTCGBuyer.BringToFront();
            grbLTCGBuyer.Location = new System.Drawing.Point(99, 94);
            grbLTCGBuyer.Size = (Size)new System.Drawing.Point(927, 144);
        }
        else if (e.Row == 8)
        {
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
            ITRDetailsSheet();
        }
    }

    private void sprOSSI_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprOSSI_Sheet1.RowCount += 1;
        }
    }

    private void sprsal171_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprsal171;
    }

    private void sprsal172_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSal172;
    }

    private void sprsal173_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSal173;
    }

    private void sprsal171_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprsal171_Sheet1.RowCount += 1;
        }
    }

    private void sprsal172_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprSal172_Sheet1.RowCount += 1;
        }
    }

    private void sprsal173_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprSal173_Sheet1.RowCount += 1;
        }
    }

    private void spr80GGA_EditChange(object sender, EditorNotifyEventArgs e)
    {
        spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 8].Value));
    }

    private void sprUnlisted_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprUnlisted);
    }

    private void sprUnlisted_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprUnlisted);
    }

    private void sprEIagri_Enter(object sender, EventArgs e)
    {
        TPITRMod1.MaximiseSpread(sprEIagri);
    }

    private void sprEIagri_Leave(object sender, EventArgs e)
    {
        TPITRMod1.MinimisedSprad(sprEIagri);
    }

    private void sprSTCGBuyer_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprSTCGBuyer;
    }

    private void sprlTCGBuyer_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprLTCGBuyer;
    }

    private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80GGA;
    }

    private void sprCGDeduction54_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprCGDeduction54;
    }

    private void sprCGDeduction54B_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprCGDeduction54B;
    }

    private void sprCGDeduction54F_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprCGDeduction54F;
    }

    private void sprCGDeduction115F_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprCGDeduction115F;
    }

    private void sprLTCGLand_Change(object sender, ChangeEventArgs e)
    {
        for (int i = 4, loopTo = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
             i <= loopTo;
             i++)
        {
            sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value));
            sprLTCGLand_Sheet1.Cells[11, i].Value = (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, i].Value)));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > 0.0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)))
            {
                sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
            }
            else
            {
                sprLTCGLand_Sheet1.Cells[13, i].Value = (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)));
            }
        }

        if (!blnLoadFormITR)
        {
            CalculateTotalCG();
        }
    }

    private void sprSTCGLand_Change(object sender, ChangeEventArgs e)
    {
        for (int i = 4, loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
             i <= loopTo;
             i++)
        {
            sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[6, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[8, i].Value));
            sprSTCGLand_Sheet1.Cells[10, i].Value = (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[9, i].Value)));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > 0.0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)))
            {
                sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
            }
            else
            {
                sprSTCGLand_Sheet1.Cells[12, i].Value = (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)));
            }
        }

        if (!blnLoadFormITR)
        {
            CalculateTotalCG();
        }
    }

    private void TabControl1_Click(object sender, EventArgs e)
    {
        SetSpreadWidth((short)TabControl1.SelectedIndex);
    }
    private void SetSpreadWidth(int intSheetNo)
    {
        switch ((short)intSheetNo)
        {
            case 0:
                {
                    sprUnlisted.Width = (short)(TabPage1.Width - 50);
                    break;
                }
            case 3:
                {
                    sprSalary.Width = (short)(TabPage4.Width - 50);
                    break;
                }
            case 8:
                {
                    sprOS2.Width = (short)(TabPage7.Width - 50);
                    break;
                }
            case 11:
                {
                    sprBfCfLosses.Width = (short)(TabPage9.Width - 50);
                    break;
                }
            case 15:
                {
                    sprTDS26QB.Width = (short)(TabPage12.Width - 50);
                    sprTDS16A.Width = (short)(TabPage12.Width - 50);
                    sprTCS.Width = (short)(TabPage12.Width - 50);
                    break;
                }
            case 17:
                {
                    sprSchITR2FAA.Width = (short)(TabPage18.Width - 50);
                    sprSchITR2FA2.Width = (short)(TabPage18.Width - 50);
                    sprSchITR2FA3.Width = (short)(TabPage18.Width - 50);
                    sprSchITR2FA4.Width = (short)(TabPage18.Width - 50);
                    sprITR2SchFAB.Width = (short)(TabPage18.Width - 50);
                    sprITR2SchFAC.Width = (short)(TabPage18.Width - 50);
                    sprITR2SchFAD.Width = (short)(TabPage18.Width - 50);
                    sprITR2SchFAE.Width = (short)(TabPage18.Width - 50);
                    sprITR2SchFAF.Width = (short)(TabPage18.Width - 50);
                    sprITR2SchFAG.Width = (short)(TabPage18.Width - 50);
                    break;
                }
            case 18:
                {
                    sprPTI.Width = (short)(TabPage19.Width - 50);
                    sprImmovableAsset.Width = (short)(TabPage19.Width - 50);
                    break;
                }
            case 19:
                {
                    sprCG112A.Width = (short)(TabPage21.Width - 50);
                    break;
                }
            case 20:
                {
                    sprCG115AD.Width = (short)(TabPage22.Width - 50);
                    break;
                }
            case 21:
                {
                    sprVDA.Width = (short)(TabPage24.Width - 50);
                    break;
                }
            case 9:
            case 10:
            case 12:
            case 13:
            case 14:
            case 16:
                {
                    break;
                }
        }
    }

    private void SaveITRDetails(string strSave)
    {
    }

    private void sprEIagri_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprEIagri_Sheet1.RowCount += 1;
        }
    }

    private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprEIagri;
    }

    private void sprEmtDTAA_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprEmtDTAA_Sheet1.RowCount += 1;
        }
    }

    private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprEmtDTAA;
    }

    private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprOtherExemptDetails;
    }

    private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprUnlisted_Sheet1.RowCount += 1;
        }
    }

    private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprUnlisted;
    }

    private void sprEmtDTAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
    {
        if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
        {
            string strCountryCode;
            strCountryCode = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
            sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Split(strCountryCode, "-")[0].Trim();
            sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Split(strCountryCode, "-")[1].Trim();
        }
    }

    private void txtAMTJC_TextChanged(object sender, EventArgs e)
    {
        txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(txtAMTJC.Text));
    }

    private void sprTDS16A_ComboCloseUp(object sender, EditorNotifyEventArgs e)
    {
        if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
        {
            sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 12].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
        }
        else
        {
            sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 12].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
        }
    }

    private void sprTDS26QB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
    {
        if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
        {
            sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 12].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 8].BackColor = Color.White;
        }
        else
        {
            sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 12].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
        }
    }

    private void sprITRDetails_Change(object sender, ChangeEventArgs e)
    {
        int intColumn = 1;
        string argcVar1 = ITRDetailsTag;
        if (Operators.CompareString(argcVar1, "Sal_89A", false) == 0)
        {
            intColumn = 2;
        }
        else if (Operators.CompareString(argcVar1, "ESOP", false) == 0)
        {
            intColumn = 2;
        }
        else if (Operators.CompareString(argcVar1, "LTCG_ImproveIndex", false) == 0)
        {
            intColumn = 3;
        }

        txtITRDetails.Text = Conversions.ToString(0);
        for (int i = 0, loopTo = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
             i <= loopTo;
             i++)
            txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, intColumn].Value)));
    }
}
}
