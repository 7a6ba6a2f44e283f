using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private void cboNewTaxRegimeAY2122_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if ((cboNewTaxRegimeAY2122.Text ?? "") == ((string)"Yes"))
            {
                rdoNotOpt.Checked = false;
                rdoOptNow.Checked = false;
            }
        }

        private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprVDA_Sheet1.AddRows(sprVDA_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalVDABP.Text = "";
            txtTotalVDACG.Text = "";
            int i = 0;
            for (i = 0; i <= (sprVDA_Sheet1.NonEmptyRowCount - 1); i++)
            {
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 3].Value));
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)) < 0d)
                {
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;
                }
                if ((sprVDA_Sheet1.Cells[i, 2].Text ?? "") == ((string)"BI : Business Income"))
                {
                    txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)));
                }
                else if ((sprVDA_Sheet1.Cells[i, 2].Text ?? "") == ((string)"CG : Capital Gain"))
                {
                    txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprVDA_Sheet1.Cells[i, 5].Value)));
                }
            }
            sprSchBP_Sheet1.Cells[9, 5].Value = Conversion.Val(txtTotalVDABP.Text);
        }

        private void txtTotalCG_TextChanged(object sender, System.EventArgs e)
        {
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
        }

        private void txtCGC2_TextChanged(object sender, System.EventArgs e)
        {
            txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }

        private void txtVDACG_TextChanged(object sender, System.EventArgs e)
        {
            txtVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
        }

        private void sprTCS_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if ((sprTCS_Sheet1.Cells[e.Row, 0].Text ?? "") == ((string)"S-self"))
            {
                sprTCS_Sheet1.Cells[e.Row, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[e.Row, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[e.Row, 7].Value));
            }
        }

        private void sprTCS_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTCS);
        }

        private void sprTDS26QB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
        }

        private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
        }

        private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if ((sprTCS_Sheet1.Cells[e.Row, 0].Text ?? "") == ((string)"O - Other Person"))
            {
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
            else if ((sprTCS_Sheet1.Cells[e.Row, 0].Text ?? "") == ((string)"S - Self"))
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
            else
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 3].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 4].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.Transparent;
            }
        }

        private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54D_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount += 1;
            }
        }

        private void sprVDA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprVDA;
        }

        private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54G_Sheet1.RowCount += 1;
            }
        }

        private void sprTPSAPaymentDetails_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            short i = 0;
            txtTaxesPaid.Text = "";
            for (i = 0; i <= (sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Value)));
            }
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, System.EventArgs e)
        {
            txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18d));
            txtSurcharge12Perc.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12d));
            txtHealthEducationCess.Text = Conversions.ToString(System.Math.Round(Conversion.Val((Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04d)));
            txtTotalAdditionalTax.Text = Conversions.ToString(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text));
            txtNetTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text));
        }

        private void sprTPSAPaymentDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTPSAPaymentDetails_Sheet1.RowCount += 1;
            }
        }

        private void sprManagingCompany_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalRenumeration2.Text = Conversions.ToString(0);
            int c = sprManagingCompany_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= c; i++)
            {
                txtTotalRenumeration2.Text = Conversions.ToString(Conversion.Val(txtTotalRenumeration2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManagingCompany_Sheet1.Cells[i, 4].Value)));
            }
        }

        private void txtVerificationPAN_TextChanged(object sender, System.EventArgs e)
        {
        }

        private void chksec160_CheckedChanged(object sender, System.EventArgs e)
        {
            if (!chksec160.Checked)
            {
                sprSec160_Sheet1.Cells[0, 1].Text = "";
                sprSec160_Sheet1.Cells[1, 1].Text = "";
                sprSec160_Sheet1.Cells[2, 1].Text = "";
                sprSec160_Sheet1.Cells[4, 1].Text = "";
                sprSec160_Sheet1.Cells[5, 1].Text = "";
                sprSec160_Sheet1.Cells[6, 1].Text = "";
                sprSec160_Sheet1.Cells[7, 1].Text = "";
            }
        }

        private void sprPartnerInFirm_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprPartnerInFirm_Sheet1.RowCount += 1;
            }
        }

        private void sprPartnerInFirm_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPartnerInFirm;
        }

        private void sprOSPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 0;
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            for (i = 0; i <= (sprOSPTI_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSPTI_Sheet1.Cells[i, 1].Value)));
            }
        }

        private void sprOSPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSPTI_Sheet1.RowCount += 1;
            }
        }

        private void sprOSPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTI;
        }

        private void sprSch80IAC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch80IAC;
        }

        private void sprSch80IAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSch80IAC_Sheet1.RowCount += 1;
            }
        }

        private void sprSch80LA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprsch80LA;
        }

        private void sprsch80LA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprsch80LA_Sheet1.RowCount += 1;
            }
        }

        private void spr80GGC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGC_Sheet1.RowCount += 1;
            }
        }

        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 0;
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            for (i = 0; i <= (spr80GGC_Sheet1.NonEmptyRowCount - 1); i++)
            {
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 1].Value)));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 2].Value)));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 3].Value)));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 4].Value)));
            }
        }

        private void sprsch80LA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 0;
            txtsch80LATotal.Text = "";
            for (i = 0; i <= (sprsch80LA_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprsch80LA_Sheet1.Cells[i, 7].Value)));
            }
        }

        private void spr115TDPaymentDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr115TDPaymentDetails_Sheet1.RowCount += 1;
            }
        }

        private void spr115TDPaymentDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr115TDPaymentDetails;
        }

        private void spr115TDPaymentDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 0;
            txt115TD_11.Text = "";
            for (i = 0; i <= (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(txt115TD_11.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr115TDPaymentDetails_Sheet1.Cells[i, 4].Value)));
            }
        }

        private void txt115TD_1_TextChanged(object sender, System.EventArgs e)
        {
            txt115TD_3.Text = Conversions.ToString(Conversion.Val(txt115TD_1.Text) + Conversion.Val(txt115TD_2.Text));
            txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(txt115TD_4i.Text) + Conversion.Val(txt115TD_4ii.Text) + Conversion.Val(txt115TD_4iii.Text));
            txt115TD_6.Text = Conversions.ToString(Conversion.Val(txt115TD_3.Text) - Conversion.Val(txt115TD_4iv.Text) - Conversion.Val(txt115TD_5.Text));
            txt115TD_10.Text = Conversions.ToString(Conversion.Val(txt115TD_7.Text) + Conversion.Val(txt115TD_8.Text));
            txt115TD_12.Text = Conversions.ToString(Conversion.Val(txt115TD_10.Text) - Conversion.Val(txt115TD_11.Text));
            if (Conversion.Val(txt115TD_12.Text) < 0d)
            {
                txt115TD_12.Text = Conversions.ToString(0);
            }
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(txt115TD_12.Text));
        }

        private void sprschGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprGST_Sheet1.RowCount += 1;
            }
        }

        private void txtOS562XII_TextChanged(object sender, System.EventArgs e)
        {
            sprOSOther_Change(null, null);
        }

        private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if ((cboSec44ABabYesNo.Text ?? "") == ((string)"Yes"))
            {
                TPITRMod1.strTaxAudit44AB = "Yes";
            }
        }

        private void txtNetTaxpay115TD_TextChanged(object sender, System.EventArgs e)
        {
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text));
            if (Conversion.Val(txtTaxPay115TD.Text) < 0d)
            {
                txtTaxPay115TD.Text = Conversions.ToString(0);
            }
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text));
            if (Conversion.Val(txtNetRefund115TD.Text) < 0d)
            {
                txtNetRefund115TD.Text = Conversions.ToString(0);
            }
        }

        private void txtNetAgriIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtAgriIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0d, 0, Conversion.Val(txtNetAgriIncome.Text))));
        }

        private void sprEmtDTAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprEmtDTAA_Sheet1.RowCount += 1;
            }
        }

        private void sprEmtDTAA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            short i = 0;
            txtExemptDTAA.Text = Conversions.ToString(0);
            for (i = 0; i <= (sprEmtDTAA_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprEmtDTAA_Sheet1.Cells[i, 0].Value)));
            }
        }

        private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i = 0;
            txttotHPInt.Text = "";
            for (i = 0; i <= (sprHPInterest_Sheet1.NonEmptyRowCount - 1); i++)
            {
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[i, 7].Value)));
            }
        }

        private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprHPInterest_Sheet1.RowCount += 1;
            }
        }

        private void sprHPInterest_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHPInterest;
        }

        private void LinkLabel1_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
        {
            sprCGSetOffLOsses_Change(null, null);
        }

        private void LinkRefBFLA_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
        {
            sprCurrYearSetoff_Change(null, null);
        }

        private void txtTotLTCGBF23July_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(txtTotLTCGAF23July.Text));
        }

        private void cboSec115UB_SelectedIndexChanged(object sender, System.EventArgs e)
        {
        }

        private void cboSubStatus_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            PanelNewTR.Enabled = false;
            if (Strings.UCase(cboSubStatus.Text).Contains("COOPERATIVE") == false)
            {
                if (Strings.UCase(cboStatus.Text).Contains("AOP/BOI") | cboStatus.Text.Contains("Artificial juridical person"))
                {
                    PanelNewTR.Enabled = true;
                }
            }
        }

        private void txtITRUSal_TextChanged(object sender, System.EventArgs e)
        {
            txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(txtITRUSal.Text) + Conversion.Val(txtITRUHP.Text) + Conversion.Val(txtITRUBP.Text) + Conversion.Val(txtITRUCG.Text) + Conversion.Val(txtITRUOS.Text));
        }
    }
}
