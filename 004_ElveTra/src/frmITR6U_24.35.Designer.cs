using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", 
                        MsgBoxStyle.OkOnly, null);
                }
                else
                {
                    this.Cursor = Cursors.WaitCursor;
                    var wordDocument = new Syncfusion.DocIO.DLS.WordDocument(
                        Application.StartupPath + "\\Report\\Acknowledgement20U",
                        Syncfusion.DocIO.FormatType.Docx);
                    var bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);
                    var wcharacterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
                    wcharacterFormat.Bold = true;
                    wcharacterFormat.FontSize = 11f;
                    wcharacterFormat.FontName = "Times New Roman";
                    bookmarksNavigator.MoveToBookmark("AY");
                    bookmarksNavigator.InsertText(Strings.Trim(TPITRMod1.strAY));
                    bookmarksNavigator.MoveToBookmark("FY");
                    bookmarksNavigator
                        .InsertText(Strings.Trim(TPITRMod1.strAY))
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
                    bookmarksNavigator.InsertText(Strings.Trim(this.txtAssesseeName.Text));
                    bookmarksNavigator.MoveToBookmark("LastName");
                    bookmarksNavigator.InsertText(this.txtAssesseeName.Text);
                    bookmarksNavigator.MoveToBookmark("FormNumber");
                    bookmarksNavigator.InsertText("ITR-6U");
                    bookmarksNavigator.MoveToBookmark("Status");
                    bookmarksNavigator.InsertText(this.cboCompanyType.Text);
                    bookmarksNavigator.MoveToBookmark("filed_us");
                    bookmarksNavigator.InsertText(this.cboReturnCode.Text);
                    bookmarksNavigator.MoveToBookmark("eAckNo");
                    bookmarksNavigator.InsertText(this.txtReceiptNo.Text);
                    bookmarksNavigator.MoveToBookmark("PAN1");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 1, 1));
                    bookmarksNavigator.MoveToBookmark("PAN2");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 2, 1));
                    bookmarksNavigator.MoveToBookmark("PAN3");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 3, 1));
                    bookmarksNavigator.MoveToBookmark("PAN4");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 4, 1));
                    bookmarksNavigator.MoveToBookmark("PAN5");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 5, 1));
                    bookmarksNavigator.MoveToBookmark("PAN6");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 6, 1));
                    bookmarksNavigator.MoveToBookmark("PAN7");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 7, 1));
                    bookmarksNavigator.MoveToBookmark("PAN8");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 8, 1));
                    bookmarksNavigator.MoveToBookmark("PAN9");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 9, 1));
                    bookmarksNavigator.MoveToBookmark("PAN10");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPAN.Text, 10, 1));
                    bookmarksNavigator.MoveToBookmark("FlatDoorBuilding");
                    bookmarksNavigator.InsertText(this.txtAddress1.Text);
                    bookmarksNavigator.MoveToBookmark("NameOfPremises");
                    bookmarksNavigator.InsertText(this.txtAddress2.Text);
                    bookmarksNavigator.MoveToBookmark("RoadStreet");
                    bookmarksNavigator.InsertText(this.txtAddress3.Text);
                    bookmarksNavigator.MoveToBookmark("AreaLocality");
                    bookmarksNavigator.InsertText(this.txtAddress4.Text);
                    bookmarksNavigator.MoveToBookmark("TownCity");
                    bookmarksNavigator.InsertText(this.txtCity.Text);
                    bookmarksNavigator.MoveToBookmark("State");
                    bookmarksNavigator.InsertText(this.cboState.Text);
                    bookmarksNavigator.MoveToBookmark("Country");
                    bookmarksNavigator.InsertText(this.cboCountry.Text);
                    bookmarksNavigator.MoveToBookmark("PIN1");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 1, 1));
                    bookmarksNavigator.MoveToBookmark("PIN2");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 2, 1));
                    bookmarksNavigator.MoveToBookmark("PIN3");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 3, 1));
                    bookmarksNavigator.MoveToBookmark("PIN4");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 4, 1));
                    bookmarksNavigator.MoveToBookmark("PIN5");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 5, 1));
                    bookmarksNavigator.MoveToBookmark("PIN6");
                    bookmarksNavigator.InsertText(Strings.Mid(this.txtPIN.Text, 6, 1));
                    string ipaddress = string.Empty;
                    System.Net.IPAddress[] addressList = System.Net.Dns.GetHostEntry(
                        System.Net.Dns.GetHostName()).AddressList;
                    for (int i = 0; i < addressList.Length; i++)
                    {
                        System.Net.IPAddress ipaddress2 = addressList[i];
                        if (ipaddress2.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                        {
                            ipaddress = ipaddress2.ToString();
                        }
                    }
                    bookmarksNavigator.MoveToBookmark("AckDate");
                    bookmarksNavigator.InsertText(this.mskFormDate.Text).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("IPAddress");
                    bookmarksNavigator.InsertText(ipaddress).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("AckPan");
                    bookmarksNavigator.InsertText(this.txtVerificationPAN.Text).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("VerifiedPerson");
                    bookmarksNavigator.InsertText(this.txtFullName.Text).ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1a");
                    bookmarksNavigator.InsertText(Conversions.ToString(
                        Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[14, 3].Value) +
                        Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[14, 6].Value) +
                        Conversion.Val(this.sprBfCfLosses_Sheet1.Cells[14, 7].Value)));
                    bookmarksNavigator.MoveToBookmark("Ack1b");
                    bookmarksNavigator
                        .InsertText(this.txtITRUTotIncPartBTI.Text)
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1b1");
                    bookmarksNavigator
                        .InsertText(this.txtITRUtotInconLastValidRet.Text)
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1e");
                    bookmarksNavigator
                        .InsertText(Conversions.ToString(Conversion.Val(this.txtITRUAggTaxLiaRefundNotIssue.Text)))
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1f");
                    bookmarksNavigator
                        .InsertText(this.txtITRUAddiTaxLia.Text)
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1g");
                    bookmarksNavigator
                        .InsertText(Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text)))
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1h");
                    bookmarksNavigator
                        .InsertText(Conversions.ToString(Conversion.Val(this.txtITRUTax140B.Text)))
                        .ApplyCharacterFormat(wcharacterFormat);
                    bookmarksNavigator.MoveToBookmark("Ack1i");
                    bookmarksNavigator
                        .InsertText(this.txtITRUTaxDue.Text)
                        .ApplyCharacterFormat(wcharacterFormat);
                    wordDocument.Save(string.Concat(new string[]
                    {
                        Application.StartupPath,
                        "\\ITRWord\\",
                        this.txtPAN.Text,
                        "Ack20U AY ",
                        Strings.Left(TPITRMod1.strAY, 4).ToString(),
                        ".docx"
                    }));
                    if (this.chkPDF.Checked)
                    {
                        TPITRMod1.ConvertPDF(string.Concat(new string[]
                        {
                            Application.StartupPath,
                            "\\ITRWord\\",
                            this.txtPAN.Text,
                            "Ack20U AY ",
                            Strings.Left(TPITRMod1.strAY, 4).ToString()
                        }));
                    }
                    else
                    {
                        Process.Start(string.Concat(new string[]
                        {
                            Application.StartupPath,
                            "\\ITRWord\\",
                            this.txtPAN.Text,
                            "Ack20U AY ",
                            Strings.Left(TPITRMod1.strAY, 4).ToString(),
                            ".docx"
                        }));
                    }
                    this.Cursor = Cursors.Default;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                string Errmsg = "frmITR5 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref Errmsg);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicGenerateJson, "Generate XML [F6]");
        }

        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicImportJson, "Import XML File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicSave, "Save [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.PicValidateData, "Validate Data [F4]");
        }

        private void sprDeduction_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = this.sprDeduction_Sheet1;
                int rowCount = sheetView.RowCount;
                sheetView.RowCount = rowCount + 1;
            }
        }

        private void sprDeduction_Change(object sender, ChangeEventArgs e)
        {
            this.txtDeductVIAI.Text = "";
            this.txtDeductVIAII.Text = "";
            this.txtTotalDeduction.Text = Conversions.ToString(0);
            this.txtTotalDedcuctionAllowable.Text = Conversions.ToString(0);
            int num = this.sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= num; i++)
            {
                string text = this.sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
                switch (text)
                {
                    case "80G":
                    case "80GGC":
                    case "80GGA":
                    case "80GGB":
                        this.txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAI.Text) + 
                            Conversion.Val(this.sprDeduction_Sheet1.Cells[i, 2].Value));
                        break;
                    case "80IA":
                    case "80IAB":
                    case "80IB":
                    case "80IC":
                    case "80IC/80IE":
                    case "80ID":
                    case "80JJA":
                    case "80JJAA":
                    case "80LA(1)":
                    case "80IAC":
                    case "80PA":
                    case "80LA(1A)":
                    case "80IBA":
                    case "80M":
                        this.txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(this.txtDeductVIAII.Text) + 
                            Conversion.Val(this.sprDeduction_Sheet1.Cells[i, 2].Value));
                        break;
                }
                this.txtTotalDeduction.Text = Conversions.ToString(Operators.AddObject(
                    Conversion.Val(this.txtTotalDeduction.Text), this.sprDeduction_Sheet1.Cells[i, 1].Value));
                this.txtTotalDedcuctionAllowable.Text = Conversions.ToString(Operators.AddObject(
                    Conversion.Val(this.txtTotalDedcuctionAllowable.Text), this.sprDeduction_Sheet1.Cells[i, 2].Value));
            }
        }

        private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = this.sprIncChargebleIT3_Sheet1;
                int rowCount = sheetView.RowCount;
                sheetView.RowCount = rowCount + 1;
            }
        }

        private void sprIncChargebleIT3_Change(object sender, ChangeEventArgs e)
        {
            this.txtSchdSITotal.Text = "";
            this.txtSITAXTotal.Text = "";
            int num = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= num; i++)
            {
                this.txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(
                    Conversion.Val(this.txtSchdSITotal.Text), this.sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                this.txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(
                    Conversion.Val(this.txtSITAXTotal.Text), this.sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
            }
            this.txtSplIncome.Text = Conversions.ToString(Conversion.Val(this.txtSchdSITotal.Text));
        }

        private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
        {
            this.txtSchSITotalIncome.Text = this.txtSchdSITotal.Text;
            this.txtSplRateTax.Text = this.txtSITAXTotal.Text;
        }

        private void txtSITAXTotal_TextChanged(object sender, EventArgs e)
        {
            this.txtSplRateTax.Text = this.txtSITAXTotal.Text;
        }

        private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            int num = default(int);
            if (Operators.CompareString(this.sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 && 
                e.Column == 0)
            {
                string text = this.sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
                switch (text)
                {
                    case "111A (STCG on shares where STT paid)":
                        num = 15;
                        break;
                    case "115AD (STCG for FIIs on securities where STT not paid)":
                        num = 30;
                        break;
                    case "112 proviso (LTCG on listed securities/ units without indexation)":
                    case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                    case "115AC (LTCG for non-resident on bonds/GDR)":
                    case "115ACA (LTCG for an employee of specified company on GDR)":
                    case "115AD (LTCG for FIIs on securities)":
                    case "115E(b) - Income by way of long term capital gains":
                        num = 10;
                        break;
                    case "112 (LTCG on others)":
                        num = 20;
                        break;
                    case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        num = 30;
                        break;
                    case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                        num = 10;
                        break;
                    case "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)":
                    case "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)":
                        num = 30;
                        break;
                }
                this.sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString((double)num / 100.0);
            }
        }
    }
}
