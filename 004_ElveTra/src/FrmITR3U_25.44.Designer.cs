using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3U_25 : Form
{
    private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            this.sprVDA_Sheet1.RowCount = checked((int)(sprVDA_Sheet1.RowCount + 1L));
        }
    }

    private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        this.txtTotalVDABP.Text = "";
        this.txtTotalVDACG.Text = "";
        var loopTo = checked((int)Math.Round(sprVDA_Sheet1.NonEmptyRowCount - 1d));
        for (var intRow = 0; intRow <= loopTo; intRow = checked(intRow + 1))
        {
            sprVDA_Sheet1.Cells[intRow, 5].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[intRow, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[intRow, 3].Value)));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[intRow, 5].Value)) < 0d)
            {
                sprVDA_Sheet1.Cells[intRow, 5].Value = (object)0;
            }

            if (Operators.CompareString(sprVDA_Sheet1.Cells[intRow, 2].Text, "BI:Business Income", false) == 0)
            {
                this.txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[intRow, 5].Value)));
            }
            else if (Operators.CompareString(sprVDA_Sheet1.Cells[intRow, 2].Text, "CG:Capital Gain", false) == 0)
            {
                this.txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[intRow, 5].Value)));
            }
        }

        if (Conversion.Val(txtTotalVDABP.Text) > 0d)
        {
            sprSchBP_Sheet1.Cells[10, 5].Value = (object)Conversion.Val(txtTotalVDABP.Text);
        }

        sprSchBP_Change((object)null, null);
    }

    private void txtCGC2_TextChanged(object sender, EventArgs e)
    {
        this.txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        this.txtBTI4d.Text = Conversions.ToString(Conversion.Val(txtCGC2.Text));
    }

    private void txtTotalCG_TextChanged(object sender, EventArgs e)
    {
        this.txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
    }

    private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "2 - Spouse or Other Person", false) == 0)
        {
            sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
            sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
            sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
        }
        else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "1 - Self", false) == 0)
        {
            sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
            sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
        }
        else
        {
            sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
            sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
        }
    }

    private void txtBTI4d_TextChanged(object sender, EventArgs e)
    {
        this.txtBTI4e.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtBTI4d.Text));
    }

    private void sprTPSAPaymentDetails_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprTPSAPaymentDetails;
    }

    private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80GGA;
    }

    private void sprVDA_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprVDA;
    }

    private void sprOSPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        this.txtOS_SI_PassIncome.Text = Conversions.ToString(0);
        var loopTo = checked((short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1L));
        for (short i = 0; i <= loopTo; i = checked((short)(i + 1)))
        {
            this.txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTI_Sheet1.Cells[i, 1].Value)));
        }
    }

    private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            var sheet = spr80GGC_Sheet1;
            sheet.RowCount = checked(sheet.RowCount + 1);
        }
    }

    private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80GGC;
    }

    private void spr80GGC_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(spr80GGC);
    }

    private void spr80GGC_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(spr80GGC);
    }

    private void sprCGDeduction54_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprCGDeduction54);
    }

    private void sprCGDeduction54_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprCGDeduction54);
    }

    private void sprCGDeduction54B_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprCGDeduction54B);
    }

    private void sprCGDeduction54B_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprCGDeduction54B);
    }

    private void sprCGDeduction54D_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprCGDeduction54D);
    }

    private void sprCGDeduction54D_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprCGDeduction54D);
    }

    private void sprCGDeduction54EC_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprCGDeduction54EC);
    }

    private void sprCGDeduction54EC_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprCGDeduction54EC);
    }

    private void sprCGDeduction54F_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprCGDeduction54F);
    }

    private void sprCGDeduction54F_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprCGDeduction54F);
    }

    private void sprCGDeduction54GA_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprCGDeduction54GA);
    }

    private void sprCGDeduction54GA_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprCGDeduction54GA);
    }

    private void sprCGDeduction54G_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprCGDeduction54G);
    }

    private void sprCGDeduction54G_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprCGDeduction54G);
    }

    private void sprCGDeduction115F_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(sprCGDeduction115F);
    }

    private void sprCGDeduction115F_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(sprCGDeduction115F);
    }

    private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        this.txt80GGCCash.Text = Conversions.ToString(0);
        this.txt80GGCOther.Text = Conversions.ToString(0);
        this.txt80GGCTotal.Text = Conversions.ToString(0);
        this.txt80GGCeligibleamt.Text = Conversions.ToString(0);
        var loopTo = checked((short)(spr80GGC_Sheet1.NonEmptyRowCount - 1L));
        for (short i = 0; i <= loopTo; i = checked((short)(i + 1)))
        {
            spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
            this.txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 1].Value)));
            this.txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 2].Value)));
            this.txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 3].Value)));
            this.txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 4].Value)));
        }
    }

    private void piclocknewregime_Click(object sender, EventArgs e)
    {
        if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
        {
            this.cboNewTaxRegime.Enabled = true;
            this.cboOutNewTax.Enabled = true;
            this.PanelNewTR.Enabled = true;
        }
    }

    private void spr80DD_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(spr80DD);
    }

    private void spr80DD_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(spr80DD);
    }

    private void spr80U_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(spr80U);
    }

    private void spr80U_Leave(object sender, EventArgs e)
    {
        MinimisedSprad(spr80U);
    }

    private void spr80DD_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80DD;
    }

    private void spr80U_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = spr80U;
    }
}
