using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        private void cbo115BA_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cbo115BA.Text.Contains("115") | cboSectionCurrAY.Text.Contains("115"))
            {
                cboTurnOver.Text = "";
                grb115BA.Enabled = false;
                cboSection115CurrAY.Text = "";
                cboSectionCurrAY.Text = "";
                txtSection115CurrAYRecNo.Text = "";
                mskSection115CurrAYDate.Text = "";
                cboSection115BAnoAY.Enabled = true;
                txtReceiptNo115BA.Enabled = true;
                msk115BAFormFiledDate.Enabled = true;
                if (Operators.CompareString(cbo115BA.Text, "", false) == 0 & Operators.CompareString(cboSectionCurrAY.Text, "", false) == 0)
                    grb115BA.Enabled = true;
            }
            else
            {
                grb115BA.Enabled = true;
                cboSection115BAnoAY.Enabled = false;
                txtReceiptNo115BA.Enabled = false;
                msk115BAFormFiledDate.Enabled = false;
            }
        }

        private void chkOI_CheckedChanged(object sender, EventArgs e)
        {
            sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[36, 4].Value);
            sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value);
            sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value);
            sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value);
            sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[91, 4].Value);
            sprSchBP_Sheet1.Cells[83, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value);
            sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value);
        }

        private void sprBBS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBBS;
        }

        private void sprBBSDetail_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBBSDetail;
        }

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }
    }
}
