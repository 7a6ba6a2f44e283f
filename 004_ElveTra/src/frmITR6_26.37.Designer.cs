using System;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private void spr80GGB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGBCash.Text = Conversions.ToString(0);
            txt80GGBOther.Text = Conversions.ToString(0);
            txt80GGBTotal.Text = Conversions.ToString(0);
            txt80GGBeligibleamt.Text = Conversions.ToString(0);
            short J0 = 0;
            for (J0 = 0; J0 <= (short)(spr80GGB_Sheet1.NonEmptyRowCount - 1); J0 = (short)(J0 + 1))
            {
                spr80GGB_Sheet1.Cells[J0, 3].Value = Operators.AddObject(spr80GGB_Sheet1.Cells[J0, 1].Value, spr80GGB_Sheet1.Cells[J0, 2].Value);
                txt80GGBCash.Text = Conversions.ToString(Conversion.Val(txt80GGBCash.Text) + Conversion.Val(spr80GGB_Sheet1.Cells[J0, 1].Value));
                txt80GGBOther.Text = Conversions.ToString(Conversion.Val(txt80GGBOther.Text) + Conversion.Val(spr80GGB_Sheet1.Cells[J0, 2].Value));
                txt80GGBTotal.Text = Conversions.ToString(Conversion.Val(txt80GGBTotal.Text) + Conversion.Val(spr80GGB_Sheet1.Cells[J0, 3].Value));
                txt80GGBeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGBeligibleamt.Text) + Conversion.Val(spr80GGB_Sheet1.Cells[J0, 4].Value));
            }
        }

        private void spr80GGB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGB_Sheet1.RowCount = (spr80GGB_Sheet1.RowCount + 1);
            }
        }
        private void spr115TDPaymentDetails_CellClick(System.Object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
        }

        private void txt115TD_12_TextChanged(System.Object sender, System.EventArgs e)
        {
        }
        
        private void Label535_Click(System.Object sender, System.EventArgs e)
        {
        }

        private void Label523_Click(System.Object sender, System.EventArgs e)
        {
        }

        private void LinkLabel1_LinkClicked(System.Object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
        {
            sprCurrYearSetoff_Change(null, null);
        }

        private void sprHPInterest_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHPInterest;
        }
        private void spr80GGC_Leave(System.Object sender, System.EventArgs e)
        {
            MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            short J0 = 0;
            for (J0 = 0; J0 <= (short)(spr80GGC_Sheet1.NonEmptyRowCount - 1); J0 = (short)(J0 + 1))
            {
                spr80GGC_Sheet1.Cells[J0, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[J0, 1].Value, spr80GGC_Sheet1.Cells[J0, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[J0, 1].Value));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[J0, 2].Value));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[J0, 3].Value));
                txt80GGCeligibleamt.Text = Conversions.ToString( Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[J0, 4].Value));
            }

        }

        private void sprsch80LA_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtsch80LATotal.Text="";
            short J0 = 0;
            for (J0 = 0; J0 <= (short)(sprsch80LA_Sheet1.NonEmptyRowCount - 1); J0 = (short)(J0 + 1))
            {
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(sprsch80LA_Sheet1.Cells[J0, 7].Value));

            }
        }

        private void txtNetTaxpay115TD_TextChanged(System.Object sender, System.EventArgs e)
        {
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text));
            if (Conversion.Val(txtTaxPay115TD.Text) < 0)
            {
                txtTaxPay115TD.Text = Conversions.ToString(0);
            }
            if (Conversion.Val(txtNetRefund115TD.Text) < 0)
            {
                txtNetRefund115TD.Text = Conversions.ToString(0);
            }
        }

        private void txtBalance115AD_TextChanged(System.Object sender, System.EventArgs e)
        {
            sprLTCG_Sheet1.Cells[74, 4].Value = Conversion.Val(txtBalance115AD.Text);
        }

        private void txtBalance112A_TextChanged(System.Object sender, System.EventArgs e)
        {
            sprLTCG_Sheet1.Cells[40, 4].Value = Conversion.Val(txtBalance112A.Text);
        }

        private void sprIASDetails_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIASDetails;
        }

        private void sprOSPTI_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOS_SI_PassIncome.Text = "";
            short j = 0;
            for (j = 0; j <= (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1); j = (short)(j + 1))
            {
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[j, 1].Value));
            }
        }

        private void cbo115BA_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
           
           
            if(cbo115BA.Text.Contains("115") | cboSectionCurrAY.Text.Contains("115"))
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

                //115BA.
                if (String.Compare(cbo115BA.Text, "") == 0 & String.Compare(cboSectionCurrAY.Text, "") == 0)  
                { 
                    grb115BA.Enabled= true;
                    return;
                }
            }
            else
            {
                grb115BA.Enabled = true;
                cboSection115BAnoAY.Enabled = false;
                txtReceiptNo115BA.Enabled = false;
                msk115BAFormFiledDate.Enabled = false;
            }

        }

        private void chkOI_CheckedChanged(System.Object sender, System.EventArgs e)
        {
            sprSchBP_Sheet1.Cells[49, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[36, 4].Value);
            sprSchBP_Sheet1.Cells[50, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[52, 4].Value);
            sprSchBP_Sheet1.Cells[51, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value);
            sprSchBP_Sheet1.Cells[52, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value);
            sprSchBP_Sheet1.Cells[53, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[91, 4].Value);
            sprSchBP_Sheet1.Cells[83, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value);
            sprSchBP_Sheet1.Cells[84, 5].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value);
        }

        private void txtDividendOthThan22e_TextChanged(System.Object sender, System.EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }
    }
}
