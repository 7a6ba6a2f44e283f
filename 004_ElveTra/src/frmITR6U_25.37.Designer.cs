using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        private void PicNonEReturnAckno_Click(object sender, System.EventArgs e)
        {

            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();

            try
            {
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(txtPAN.Text, "", false) == 0)
                {
                    Microsoft.VisualBasic.Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
                    return;
                }

                Cursor = Cursors.WaitCursor;

                var wordDocument = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + @"\Report\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
                var bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);

                var characterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);

                characterFormat.Bold = true;
                characterFormat.FontSize = 11f;
                characterFormat.FontName = "Times New Roman";

                bookmarksNavigator.MoveToBookmark("AY");
                bookmarksNavigator.InsertText(TPITRMod1.strAY.Trim());

                bookmarksNavigator.MoveToBookmark("FY");
                bookmarksNavigator.InsertText(TPITRMod1.strAY.Trim()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
                bookmarksNavigator.InsertText(txtAssesseeName.Text.Trim());

                bookmarksNavigator.MoveToBookmark("LastName");
                bookmarksNavigator.InsertText(txtAssesseeName.Text);

                bookmarksNavigator.MoveToBookmark("FormNumber");
                bookmarksNavigator.InsertText("ITR-6U");

                bookmarksNavigator.MoveToBookmark("Status");
                bookmarksNavigator.InsertText(cboCompanyType.Text);

                bookmarksNavigator.MoveToBookmark("filed_us");
                bookmarksNavigator.InsertText(cboReturnCode.Text);

                bookmarksNavigator.MoveToBookmark("eAckNo");
                bookmarksNavigator.InsertText(txtReceiptNo.Text);

                bookmarksNavigator.MoveToBookmark("PAN1");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 1, 1));

                bookmarksNavigator.MoveToBookmark("PAN2");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 2, 1));

                bookmarksNavigator.MoveToBookmark("PAN3");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 3, 1));

                bookmarksNavigator.MoveToBookmark("PAN4");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 4, 1));

                bookmarksNavigator.MoveToBookmark("PAN5");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 5, 1));

                bookmarksNavigator.MoveToBookmark("PAN6");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 6, 1));

                bookmarksNavigator.MoveToBookmark("PAN7");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 7, 1));

                bookmarksNavigator.MoveToBookmark("PAN8");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 8, 1));

                bookmarksNavigator.MoveToBookmark("PAN9");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 9, 1));

                bookmarksNavigator.MoveToBookmark("PAN10");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 10, 1));

                bookmarksNavigator.MoveToBookmark("FlatDoorBuilding");
                bookmarksNavigator.InsertText(txtAddress1.Text);

                bookmarksNavigator.MoveToBookmark("NameOfPremises");
                bookmarksNavigator.InsertText(txtAddress2.Text);

                bookmarksNavigator.MoveToBookmark("RoadStreet");
                bookmarksNavigator.InsertText(txtAddress3.Text);

                bookmarksNavigator.MoveToBookmark("AreaLocality");
                bookmarksNavigator.InsertText(txtAddress4.Text);

                bookmarksNavigator.MoveToBookmark("TownCity");
                bookmarksNavigator.InsertText(txtCity.Text);

                bookmarksNavigator.MoveToBookmark("State");
                bookmarksNavigator.InsertText(cboState.Text);

                bookmarksNavigator.MoveToBookmark("Country");
                bookmarksNavigator.InsertText(cboCountry.Text);

                bookmarksNavigator.MoveToBookmark("PIN1");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 1, 1));

                bookmarksNavigator.MoveToBookmark("PIN2");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 2, 1));

                bookmarksNavigator.MoveToBookmark("PIN3");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 3, 1));

                bookmarksNavigator.MoveToBookmark("PIN4");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 4, 1));

                bookmarksNavigator.MoveToBookmark("PIN5");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 5, 1));

                bookmarksNavigator.MoveToBookmark("PIN6");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 6, 1));

                string strIPAddress = string.Empty;
                System.Net.IPAddress[] ipv4Addresses = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                foreach (System.Net.IPAddress ipA in ipv4Addresses)
                {
                    if (ipA.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                        strIPAddress = ipA.ToString();
                }

                bookmarksNavigator.MoveToBookmark("AckDate");
                bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("IPAddress");
                bookmarksNavigator.InsertText(strIPAddress).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("AckPan");
                bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("VerifiedPerson");
                bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1a");
                bookmarksNavigator.InsertText((Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 7].Value)).ToString());

                bookmarksNavigator.MoveToBookmark("Ack1b");
                bookmarksNavigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1b1");
                bookmarksNavigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1e");
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text).ToString()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1f");
                bookmarksNavigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1g");
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUNetAmtPayable.Text).ToString()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1h");
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUTax140B.Text).ToString()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1i");
                bookmarksNavigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(characterFormat);
                wordDocument.Save(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack.docx");
                if (chkPDF.Checked)
                {
                    TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack");
                }
                else
                {
                    System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack.docx");
                }

                Cursor = Cursors.Default;
            }

            catch (Exception exc)
            {

                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(exc);
                Cursor = Cursors.Default;
                string initstrerrlog = "frmITR5 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref initstrerrlog);
                ClsError.ReportErrors();
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();

            }

        }
        private void PicFillFrmComputation_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }
        private void PicGenerateXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate XML [F6]");
        }
        private void PicImportXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import XML File [F10]");
        }
        private void PicNonEReturnAckno_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
        }
        private void PicPreview_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }
        private void PicPrint_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }
        private void PicSave_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicSave, "Save [F3]");
        }
        private void PicUploadReturn_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }
        private void PicValidateData_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }
        private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDeduction_Sheet1.RowCount += 1;
            }
        }
        private void sprDeduction_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtDeductVIAI.Text = "";
            txtDeductVIAII.Text = "";
            txtTotalDeduction.Text = 0.ToString();
            txtTotalDedcuctionAllowable.Text = 0.ToString();
            for (int i = 0, loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                string cVIAtext = sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
                switch (cVIAtext ?? "")
                {
                    case "80G":
                    case "80GGC":
                    case "80GGA":
                    case "80GGB":
                        {
                            txtDeductVIAI.Text = (Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value)).ToString();
                            break;
                        }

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
                        {
                            txtDeductVIAII.Text = (Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value)).ToString();
                            break;
                        }
                }

                txtTotalDeduction.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalDeduction.Text), sprDeduction_Sheet1.Cells[i, 1].Value));
                txtTotalDedcuctionAllowable.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotalDedcuctionAllowable.Text), sprDeduction_Sheet1.Cells[i, 2].Value));
            }
        }
        private void sprIncChargebleIT3_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprIncChargebleIT3_Sheet1.RowCount += 1;
            }
        }
        private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchdSITotal.Text = "";
            txtSITAXTotal.Text = "";
            for (int i = 0, loopTo = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 3].Value));
            }

            txtSplIncome.Text = Conversion.Val(txtSchdSITotal.Text).ToString();
        }
        private void txtSchdSITotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSchSITotalIncome.Text = txtSchdSITotal.Text;
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }
        private void txtSITAXTotal_TextChanged(object sender, System.EventArgs e)
        {
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }
        private void sprIncChargebleIT3_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            long SITRate;
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0)
            {
                if (e.Column == 0)
                {
                    string strCmbText = sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
                    switch (strCmbText ?? "")
                    {
                        case "111A (STCG on shares where STT paid)":
                            {
                                SITRate = 15;
                                break;
                            }

                        case "115AD (STCG for FIIs on securities where STT not paid)":
                            {
                                SITRate = 30;
                                break;
                            }

                        case "112 proviso (LTCG on listed securities/ units without indexation)":
                            {
                                SITRate = 10;
                                break;
                            }

                        case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                            {
                                SITRate = 10;
                                break;
                            }

                        case "115AC (LTCG for non-resident on bonds/GDR)":
                            {
                                SITRate = 10;
                                break;
                            }

                        case "115ACA (LTCG for an employee of specified company on GDR)":
                            {
                                SITRate = 10;
                                break;
                            }

                        case "115AD (LTCG for FIIs on securities)":
                            {
                                SITRate = 10;
                                break;
                            }

                        case "115E(b) - Income by way of long term capital gains":
                            {
                                SITRate = 10;
                                break;
                            }

                        case "112 (LTCG on others)":
                            {
                                SITRate = 20;
                                break;
                            }

                        case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                            {
                                SITRate = 30;
                                break;
                            }

                        case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                            {
                                SITRate = 10;
                                break;
                            }

                        case "115BBH - Tax on Income from Virtual Digital asset (Income under the head Capital Gains)":
                            {
                                SITRate = 30;
                                break;
                            }

                        case "115BBH_BP - Tax on Income from Virtual Digital asset (Income under the head Business or profession)":
                            {
                                SITRate = 30;
                                break;
                            }

                        default:
                            {
                                SITRate = 00;
                                break;
                            }
                    }

                    sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = (SITRate / 100d).ToString();
                }
            }
        }
    }
}
