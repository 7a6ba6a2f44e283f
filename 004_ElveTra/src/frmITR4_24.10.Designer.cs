using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Net;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_24 : Form
    {
        private void sprDeduction_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDeduction);
        }

        private void sprDeduction_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDeduction);
        }

        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        private void txtOthDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        private void txtDed57iia_TextChanged(object sender, EventArgs e)
        {
            txtOtherIncom.Text = Conversions.ToString(0);
            var i = default(short);
            double a = 0;
            for (i = 0; i <= Convert.ToInt16(sprOS_Sheet1.NonEmptyRowCount - 1); i++)
                a = a + Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);

            txtOtherIncom.Text = Conversions.ToString(a - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text));
        }

        private void sprSalAllowance_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSalAllowance_Sheet1.RowCount += 1;
        }

        private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {

        }

        private void sprSal89A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSal89A_Sheet1.RowCount += 1;
        }

        private void sprSal89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i;
            txtSalNotified89A.Text = Conversions.ToString(0);
            for (i = 0; i <= Convert.ToInt16(sprSal89A_Sheet1.NonEmptyRowCount - 1); i++)
                txtSalNotified89A.Text = Conversions.ToString(Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(sprSal89A_Sheet1.Cells[i, 1].Value));

        }

        private void Button1_Click(object sender, EventArgs e)
        {
        }

        private void cboNewTaxRegime_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        private void cboOutNewTax_SelectedIndexChanged(object sender, EventArgs e)
        {
        }

        private void sprGST_AnnotationModeEnding(object sender, FarPoint.Win.Spread.AnnotationModeEventArgs e)
        {
        }

        private void piclocknewregime_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboOutNewTax.Enabled = true;
            }
        }

        private void spr80DD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80DD_Sheet1.RowCount += 1;
        }

        private void spr80DD_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80DD);
        }

        private void spr80DD_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80DD);
        }

        private void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        private void spr80U_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80U_Sheet1.RowCount += 1;
        }

        private void spr80U_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80U);
        }

        private void spr80U_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        private void spr80U_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }

        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GGC_Sheet1.RowCount += 1;
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short i;
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            for (i = 0; i <= Convert.ToInt16(spr80GGC_Sheet1.NonEmptyRowCount - 1); i++)
            {
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Value));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Value));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Value));
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Value));
            }
        }

        private void txtGTOother_TextChanged(object sender, EventArgs e)
        {
            txtGTO44AD.Text = Conversions.ToString(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOCash.Text) + Conversion.Val(txtGTOother.Text));
        }

        private void txtGTO44ADAOther_TextChanged(object sender, EventArgs e)
        {
            txtGTO44ADA.Text = Conversions.ToString(Conversion.Val(txtGTO44ADAaccount.Text) + Conversion.Val(txtGTO44ADACash.Text) + Conversion.Val(txtGTO44ADAOther.Text));
        }

        private void sprSalAllowance_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSalAllowance;
        }

        private void sprOS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS;
        }

        private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }

        private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprExemptIncome;
        }

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void spr44AE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr44AE;
        }

        private void sprNatureOfBusiness_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprNatureOfBusiness;
        }

        private void sprGST_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGST;
        }

        private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                cboDiposited1Crore.Enabled = true;
                cboTravelExpenses.Enabled = true;
                cboElectric.Enabled = true;
                txtDiposited1Crore.Enabled = true;
                txtTravelExpenses.Enabled = true;
                txtElectric.Enabled = true;
            }
            else
            {
                cboDiposited1Crore.Enabled = false;
                cboTravelExpenses.Enabled = false;
                cboElectric.Enabled = false;
                txtDiposited1Crore.Enabled = false;
                txtTravelExpenses.Enabled = false;
                txtElectric.Enabled = false;
                cboDiposited1Crore.Text = "";
                cboTravelExpenses.Text = "";
                cboElectric.Text = "";
                txtDiposited1Crore.Text = Conversions.ToString(0);
                txtTravelExpenses.Text = Conversions.ToString(0);
                txtElectric.Text = Conversions.ToString(0);
            }
        }


        private void AcknowledgementPreview()
        {
            var document = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + @"\Report\Acknowledgement21", Syncfusion.DocIO.FormatType.Docx);

            var bookmark = new Syncfusion.DocIO.DLS.BookmarksNavigator(document);
            var cf = new Syncfusion.DocIO.DLS.WCharacterFormat(document);
            cf.Bold = true;
            cf.FontSize = 12f;
            cf.FontName = "Times New Roman";
            bookmark.MoveToBookmark("AY");
            bookmark.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(cf);
            cf.FontSize = 9f;
            bookmark.MoveToBookmark("PAN");
            bookmark.InsertText(txtPAN.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("ReceivedWithanks");
            bookmark.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("Address");
            bookmark.InsertText(txtAddress1.Text + " " + txtAddress2.Text + " " + txtAddress3.Text + " " + txtAddress4.Text + " " + txtCity.Text + " " + cboState.Text + " " + txtPIN.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("FormNumber");
            bookmark.InsertText("ITR-4 (Sugam)").ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("Status");
            bookmark.InsertText("Individual").ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("filed_us");
            bookmark.InsertText(cboReturnCode.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("eAckNo");
            bookmark.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(cf);
            string hostName = Dns.GetHostName();
            string CurrentIPAddress = "";
            IPAddress[] addr = Dns.GetHostEntry(hostName).AddressList;

            for (int i = 0; i < addr.Length; i++)
            {
                if (addr[i].AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                {
                    CurrentIPAddress = addr[i].ToString();
                }

            }
            bookmark.MoveToBookmark("AckDate");
            bookmark.InsertText(mskFormDate.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("IPAddress");
            bookmark.InsertText(CurrentIPAddress).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("AckPan");
            bookmark.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("VerifiedPerson");
            bookmark.InsertText(txtFullName.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("Ack1b");
            bookmark.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("Ack1e");
            bookmark.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("Ack1f");
            bookmark.InsertText(txtTotIntrstPayable.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("Ack1g");
            bookmark.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(cf);
            bookmark.MoveToBookmark("Ack1h");
            bookmark.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(cf);
            if (Conversion.Val(txtTaxPayable.Text) > 0)
            {
                bookmark.MoveToBookmark("Ack1i");
                bookmark.InsertText("(+)" + txtTaxPayable.Text).ApplyCharacterFormat(cf);
            }
            else if (Conversion.Val(txtRefund.Text) > 0)
            {
                bookmark.MoveToBookmark("Ack1i");
                bookmark.InsertText("(-)" + txtRefund.Text).ApplyCharacterFormat(cf);
            }
            else
            {
                bookmark.MoveToBookmark("Ack1i");
                bookmark.InsertText("0").ApplyCharacterFormat(cf);
            }

            document.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ACK_AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
            if (chkPDF.Checked)
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ACK_AY " + Strings.Left(TPITRMod1.strAY, 4));
            else
                Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ACK_AY " + Strings.Left(TPITRMod1.strAY, 4) + ".docx");
        }
    }
}
