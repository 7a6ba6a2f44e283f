using System;
using System.Diagnostics;
using System.Windows.Forms;
using System.Data.SqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.CalcEngine;

namespace ElveTra
{
    public partial class frmITR1U_24 : System.Windows.Forms.Form
{
    private void sprReasons_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITRUReasons_Sheet1.RowCount = checked(sprITRUReasons_Sheet1.RowCount + 1);
        }
    }

    private void sprITRUTxPayment_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITRUTxPayment_Sheet1.RowCount = checked(sprITRUTxPayment_Sheet1.RowCount + 1);
        }
    }

    private void sprITRUTxPayment2_Advance(object sender, AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            sprITRUTxPayment2_Sheet1.RowCount = checked(sprITRUTxPayment2_Sheet1.RowCount + 1);
        }
    }

    private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
    {
        txtITRUAddiTaxLia.Text = Conversions.ToString(0);
        txtITRUNetAmtPayable.Text = Conversions.ToString(0);
        var gg = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
        if (gg > 0)
        {
            if (cboITRUTaxReturn.SelectedIndex == 0)
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(gg * 0.25));
                if ((txtDINNo.Text.Trim() != ""))
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(gg * 0.35));
                }
            }
            else if (cboITRUTaxReturn.SelectedIndex == 1)
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(gg * 0.5));
                if ((txtDINNo.Text.Trim() != ""))
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(gg * 0.6));
                }
            }
            else if (cboITRUTaxReturn.SelectedIndex == 2)
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(gg * 0.6));
                if ((txtDINNo.Text.Trim() != ""))
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(gg * 0.7));
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(gg * 0.7));
                if ((txtDINNo.Text.Trim() != ""))
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(gg * 0.8));
                }
            }
        }
        else
        {
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
        }

        txtITRUAddiTaxLia_TextChanged(null, null);
        txtITRUTax140B_TextChanged(null, null);
    }

    private void txtDINNo_TextChanged(object sender, EventArgs e)
    {
        txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
    }

    private void txtITRU140B_TextChanged(object sender, EventArgs e)
    {
        txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
    }

    private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
    {
        txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
        if (Conversion.Val(txtITRUTaxDue.Text) < 0)
        {
            txtITRUTaxDue.Text = Conversions.ToString(0);
        }
    }

    private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
    {
        txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
    }

    private void piclocknewregime_Click(object sender, EventArgs e)
    {
        if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
        {
            cboNewTaxRegime.Enabled = true;
            cboNewregmOUT.Enabled = true;
        }
    }

    private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
    {
        if ((cboITRUAssyr.Text == "Yes"))
        {
            txtITRUTotHead_TextChanged(null, null);
        }
        else
        {
            txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
        }

        txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtTotalIncome.Text));
        txtITRUAmtPayable.Text = txtTaxPayable.Text;
        txtITRUAmtRefundable.Text = txtRefund.Text;
    }

    private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
    {
        txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
    }

    private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001)
        {
            txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
        }

        txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
        if (Conversion.Val(txtSelfAndFamily.Text) >= 25001)
        {
            txtSelfAndFamily.Text = Conversions.ToString(25000);
        }
    }

    private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
    {
        txtITRU140B.Text = Conversions.ToString(0);
        var loopTo = (short)(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
        for (short i = 0; i <= loopTo; i = (short)(unchecked(i + 1)))
        {
            txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value));
        }
    }

    private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
    {
        txtITRU140B2.Text = Conversions.ToString(0);
        var loopTo = (short)(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
        for (short i = 0; i <= loopTo; i = (short)(unchecked(i + 1)))
        {
            txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value));
        }
    }

    private void sprITRUReasons_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprITRUReasons;
    }

    private void sprITRUReturn_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprITRUReturn;
    }

    private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprITRUTxPayment;
    }

    private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
    {
        TPITRMod1.activeSpread = sprITRUTxPayment2;
    }

    private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001)
        {
            txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
        }

        txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
        if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001)
        {
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
        }
    }

    private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001)
        {
            txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
        }

        txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
        if (Conversion.Val(txtParents.Text) >= 25001)
        {
            txtParents.Text = Conversions.ToString(25000);
        }
    }

    private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
    {
        if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001)
        {
            txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
        }

        txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
        if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001)
        {
            txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
        }
    }

    private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
    {
        if ((cboSeniorCitizenFlag.Text == "Yes"))
        {
            txtHlthInsPremSlfFamSrCtzn.Enabled = true;
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
            txtMedicalExpSlfFamSrCtzn.Enabled = true;
            txtHealthInsPremSlfFam.Enabled = false;
            txtPrevHlthChckUpSlfFam.Enabled = false;
            txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
            txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
        }
        else if ((cboSeniorCitizenFlag.Text == "No"))
        {
            txtHlthInsPremSlfFamSrCtzn.Enabled = false;
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
            txtMedicalExpSlfFamSrCtzn.Enabled = false;
            txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtHealthInsPremSlfFam.Enabled = true;
            txtPrevHlthChckUpSlfFam.Enabled = true;
        }
        else
        {
            txtHlthInsPremSlfFamSrCtzn.Enabled = false;
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
            txtMedicalExpSlfFamSrCtzn.Enabled = false;
            txtHealthInsPremSlfFam.Enabled = false;
            txtPrevHlthChckUpSlfFam.Enabled = false;
            txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
            txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
            txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
        }
    }

    private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
    {
        if ((cboParentsSeniorCitizenFlag.Text == "Yes"))
        {
            txtHlthInsPremParentsSrCtzn.Enabled = true;
            txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
            txtMedicalExpParentsSrCtzn.Enabled = true;
            txtHlthInsPremParents.Enabled = false;
            txtPrevHlthChckUpParents.Enabled = false;
            txtHlthInsPremParents.Text = Conversions.ToString(0);
            txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
        }
        else if ((cboParentsSeniorCitizenFlag.Text == "No"))
        {
            txtHlthInsPremParentsSrCtzn.Enabled = false;
            txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
            txtMedicalExpParentsSrCtzn.Enabled = false;
            txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
            txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
            txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
            txtHlthInsPremParents.Enabled = true;
            txtPrevHlthChckUpParents.Enabled = true;
        }
    }

    private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
    {
        txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
        if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncome.Text))
        {
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text));
        }

        if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001)
        {
            txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
        }
    }

    private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
    {
        if ((cboSevenProvo.Text == "Yes"))
        {
            cboTravelExpenses.Enabled = true;
            cboElectric.Enabled = true;
            txtTravelExpenses.Enabled = true;
            txtElectric.Enabled = true;
            cboclauseiv7provisio139i.Enabled = true;
        }
        else
        {
            cboTravelExpenses.Enabled = false;
            cboElectric.Enabled = false;
            txtTravelExpenses.Enabled = false;
            txtElectric.Enabled = false;
            cboTravelExpenses.Text = "";
            cboElectric.Text = "";
            txtTravelExpenses.Text = Conversions.ToString(0);
            txtElectric.Text = Conversions.ToString(0);
            cboclauseiv7provisio139i.Enabled = true;
        }
    }

    private void PicPrint_Click(object eventSender, EventArgs eventArgs)
    {
        ITR_V_Word();
    }

    public void ITR_V_Word()
    {
        {
            var withBlock = this;
            if ((withBlock.txtPAN.Text == ""))
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }

            this.Cursor = Cursors.WaitCursor;
            {
                Syncfusion.DocIO.DLS.WordDocument WordDoc = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\ITR-V", Syncfusion.DocIO.FormatType.Docx);
                Syncfusion.DocIO.DLS.BookmarksNavigator bknav = new Syncfusion.DocIO.DLS.BookmarksNavigator(WordDoc);
                Syncfusion.DocIO.DLS.WCharacterFormat WordCharFrt = new Syncfusion.DocIO.DLS.WCharacterFormat(WordDoc);
                WordCharFrt.Bold = true;
                WordCharFrt.FontSize = 9f;
                WordCharFrt.FontName = "Times New Roman";

                string f_Name = txtFirstName.Text;
                if ((txtMiddleName.Text != ""))
                {
                    f_Name = f_Name + " " + txtMiddleName.Text;
                }

                if ((txtLastName.Text != ""))
                {
                    f_Name = f_Name + " " + txtLastName.Text;
                }

                string strIPAddress = string.Empty;
                var ipAddress = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                foreach (var ip in ipAddress)
                {
                    if ((ip.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork))
                    {
                        strIPAddress = ip.ToString();
                    }
                }

                bknav.MoveToBookmark("AY");
                bknav.InsertText(TPITRMod1.strAY).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIName");
                bknav.InsertText("" + f_Name).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIPAN");
                bknav.InsertText("" + txtPAN.Text).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIFilled");
                bknav.InsertText("" + cboReturnCode.Text).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIFormNo");
                bknav.InsertText("ITR - 1").ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIAckNo");
                bknav.InsertText("" + txtAcknowNo.Text).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIVName");
                bknav.InsertText("" + f_Name).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PISon");
                bknav.InsertText("" + txtFatherName.Text).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIVAckNo");
                bknav.InsertText("" + txtAcknowNo.Text).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIVCapacity");
                bknav.InsertText("" + cboCapacity.Text).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIVACCNo");
                bknav.InsertText("" + txtPAN.Text).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PIDtOfSubmission");
                bknav.InsertText("" + DateAndTime.DateString).ApplyCharacterFormat(WordCharFrt);
                bknav.MoveToBookmark("PiSourceAddress");
                bknav.InsertText("" + strIPAddress).ApplyCharacterFormat(WordCharFrt);
                WordDoc.Save(Application.StartupPath + "\\ITRWord\\" + "ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY + ".docx");
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + " FY " + TPITRMod1.strFY);
                }
                else
                {
                    Process.Start(Application.StartupPath + "\\ITRWord\\" + "ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY + ".docx");
                }

                this.Cursor = Cursors.Default;
            }
        }
    }
}
}
