namespace ElveTra
{
    using System;
    using System.Linq;
    using System.Windows.Forms;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;

    public partial class frmITR1_26 : System.Windows.Forms.Form
    {
    public void FillDeduction80GGC_80DD_80U()
        {
            System.Data.DataTable dtTemp = new System.Data.DataTable();
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtTemp = new System.Data.DataTable();
            dtTemp = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= dtTemp.Rows.Count - 1; i++)
            {
                if (i >= (spr80GGC_Sheet1.RowCount - 1))
                {
                    spr80GGC_Sheet1.RowCount += 1;
                }
                spr80GGC_Sheet1.Cells[i, 0].Text = dtTemp.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = dtTemp.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = dtTemp.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = dtTemp.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = dtTemp.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = dtTemp.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = dtTemp.Rows[i]["IFSCCode"].ToString();
                spr80GGC_Sheet1.Cells[i, 7].Text = dtTemp.Rows[i]["Name"].ToString();
                spr80GGC_Sheet1.Cells[i, 8].Text = dtTemp.Rows[i]["PAN"].ToString();             
            }
            spr80GGC_Change(null, null);
            TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtTemp = new System.Data.DataTable();
            dtTemp = Connect.GetTable(TPITRMod1.strsql);
            
            for (i = 0; i <= dtTemp.Rows.Count - 1; i++)
            {
                if (i >= (spr80DD_Sheet1.RowCount - 1))
                {
                    spr80DD_Sheet1.RowCount += 1;
                }
                spr80DD_Sheet1.Cells[i, 0].Text = dtTemp.Rows[i]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[i, 1].Text = dtTemp.Rows[i]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[i, 2].Text = dtTemp.Rows[i]["DependType"].ToString();
                spr80DD_Sheet1.Cells[i, 3].Text = dtTemp.Rows[i]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[i, 4].Text = dtTemp.Rows[i]["DependAadhaar"].ToString();
                spr80DD_Sheet1.Cells[i, 5].Text = dtTemp.Rows[i]["TypeOfDisability"].ToString();
                spr80DD_Sheet1.Cells[i, 6].Text = dtTemp.Rows[i]["frmAckNo"].ToString();
                spr80DD_Sheet1.Cells[i, 7].Text = dtTemp.Rows[i]["UDIDNo"].ToString();
            }
            TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtTemp = new System.Data.DataTable();
            dtTemp = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= dtTemp.Rows.Count - 1; i++)
            {
                if ((i >= (spr80U_Sheet1.RowCount - 1)))
                {
                    spr80U_Sheet1.RowCount += 1;
                }
                spr80U_Sheet1.Cells[i, 0].Text = dtTemp.Rows[i]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[i, 1].Text = dtTemp.Rows[i]["DeductionAmount"].ToString();             
                spr80U_Sheet1.Cells[i, 2].Text = dtTemp.Rows[i]["TypeOfDisability"].ToString();
                spr80U_Sheet1.Cells[i, 3].Text = dtTemp.Rows[i]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[i, 4].Text = dtTemp.Rows[i]["UDIDNo"].ToString();
            }
        }

        private void PicFillFrmComputation_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            
            Cursor = Cursors.WaitCursor;
            ClearForm();
            cboNewTaxRegime.Enabled = false;
            cboNewregmOUT.Enabled = false;
            cboITRDueDate.SelectedIndex = 0;
            FillFromDataBase();
            txtAcknowNo.Text = strAckNo;
            if (Information.IsDate(strAckDate))
            {
                txtRetDate.Text = strAckDate;
            }
            Cursor = Cursors.Default;

            lblFillFrom.Text = "Filled From Computation";
            lblFillFrom.ForeColor = System.Drawing.Color.Blue;
            Cursor = Cursors.Default;
            
        }

        private void PicGenerateJson_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            
            SaveFileDialog SaveFileDialog1;
            int i;
            TPITRMod1.strsql = "Select Revision from DatabaseVersion";
            if (Convert.ToInt32(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null)))) > 10)
            {
                System.Windows.Forms.MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Vendor Co. - 000-0000000 ", "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }
            if ((Connect.CheckFreeLicense(cboReturnCode.Text)) == true)
            {
                blnSaveReturn = false;
                SaveFileDialog1 = new SaveFileDialog();
                if ((TPITRMod1.dtOption.Rows.Count > 0))
                {
                    if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && System.IO.Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
                        SaveFileDialog1.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
                }
                SaveFileDialog1.Filter = "json files (*.json)|*.json|All files (*.*)|*.*";
                SaveFileDialog1.FilterIndex = 0;
                if (chkERI.Checked)
                {
                    SaveFileDialog1.FileName = txtPAN.Text.ToString() + "_ITR-1_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
                }
                else if (cboReturnType.SelectedIndex == 1)
                {
                    SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text.ToString() + "_ITR-1_R" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 2)
                {
                    SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text.ToString() + "_ITR-1_C" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else if (cboReturnType.SelectedIndex == 3)
                {
                    SaveFileDialog1.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text.ToString() + "_ITR-1_T" + Strings.Left(TPITRMod1.strAY, 4);
                }
                else
                {
                    SaveFileDialog1.FileName = dtAssesseeInfo.Rows[0]["AssesseeName"].ToString() + "_" + txtPAN.Text.ToString() + "_ITR-1_" + Strings.Left(TPITRMod1.strAY, 4);
                }
                
                if (SaveFileDialog1.ShowDialog() != DialogResult.Cancel)
                {
                    TPITRMod1.strITRFile = SaveFileDialog1.FileName;
                    if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
                    {
                        Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
                    }

                    GenerateJson(TPITRMod1.strITRFile);
                    CheckJsonFileForValidation(1);
                    var WarningMessage = "";

                    if (Conversion.Val(txtTotalIncome.Text) > 5000000.00)
                    {
                        WarningMessage = "This ITR Applicable if Taxable Income upto Rs. 50 lakh.\r\n";                        
                    }
                    if (Information.IsDate(strVerDate) && (cboReturnType.Text.StartsWith("O") && Operators.CompareString(txtAcknowNo.Text.Trim(), "", false) == 0 && Information.IsDate(mskFormDate.Text) && Operators.CompareString(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM"), false) != 0))
                    {
                        WarningMessage = WarningMessage + "Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + "\r\n";
                    }
                    if (blnNewTaxRegime)
                    {
                        if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 && cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtTotalIncome.Text) > 300000.00 && Conversion.Val(txtInterest234F.Text) == 0)
                        {
                            WarningMessage += "Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                        }
                    }
                    else if (Operators.CompareString(cboReturnType.Text, "Original", false) == 0 && cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtTotalIncome.Text) > 250000.00 && Conversion.Val(txtInterest234F.Text) == 0)
                    {
                        WarningMessage += "Return Filed after due date and Fee u/s 234F is not paid.\r\n";
                    }

                    for (int Nn_i = 0; Nn_i <= sprSchBA_Sheet1.NonEmptyRowCount - 1; Nn_i++)
                    {
                        i = Nn_i;
                        if (Operators.CompareString(sprSchBA_Sheet1.Cells[i, 4].Text, "Yes", false) == 0)
                        {
                            TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[i, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + TPITRMod1.intAssesseeNo + ")";
                            object strName = Connect.Getsqlvalue(TPITRMod1.strsql, null);
                            if (Operators.CompareString(strName.ToString(), "", false) != 0)
                            {
                                WarningMessage = WarningMessage + "Bank A/C entered for Refund Details is also assign to Assessee.'" + strName.ToString() + "'\r\n";
                            }
                        }
                    }
                    if (sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
                    {
                        long lngSal = 0;
                        for (int Nn_i = 0; Nn_i <= sprTDS16AB_Sheet1.NonEmptyRowCount - 1; Nn_i++)
                        {
                            i = Nn_i;
                            lngSal = Convert.ToInt64(Math.Round(lngSal + Conversion.Val(sprTDS16AB_Sheet1.Cells[i, 2].Value)));
                        }
                        if ((Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)) < lngSal)
                        {
                            WarningMessage = WarningMessage + "Total Salary in Salary head Rs. " + (Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)).ToString() + " should be same as 'The amount of salary disclosed in Schedule Salary TDS. Rs." + lngSal;
                        }
                    }
                    if (cboReturnCode.Text.StartsWith("12") && Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
                    {
                        WarningMessage = WarningMessage + "#.Old Tax Regime not applicable if Return filing after due date.";
                    }
                    if (Operators.CompareString(WarningMessage, "", false) != 0)
                    {
                        System.Windows.Forms.MessageBox.Show(WarningMessage, "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    }
                    Cursor = Cursors.Default;
                }
            }
            
        }

        private void PicValidateData_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            
            CheckJsonFileForValidation(0);
            
        }

        private void PicImportJson_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            
            try
            {
                OpenFileDialog OpenFileDialog1 = new OpenFileDialog();
                OpenFileDialog1.DefaultExt = ".json";
                OpenFileDialog1.Filter = "Json File (*.json)|*.json";
                
                if (OpenFileDialog1.ShowDialog() == DialogResult.Cancel)
                {
                    return;
                }
                ClearForm();
                ImportJSon(OpenFileDialog1.FileName);
                lblFillFrom.Text = "Form Json File";
                lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                btnSaveToComputation.Visible = true;
            }
            catch (Exception excep)
            {
                ProjectData.SetProjectError(excep);
                Exception ex = excep;
                string strMod = "frmITR1 - PicImportJson_Click()";
                ClsError.LogError(ref strMod);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
            
        }

        private void PicFillFrmComputation_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateJson_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
        }

        private void PicImportJson_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
           ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void picValidateJson_MouseEnter(System.Object eventSender, System.EventArgs eventArgs)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        private void sprValidation_CellClick(System.Object eventSender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            var odj = new object();
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                odj = sprValidation_Sheet1.Cells[e.Row, 0].Tag;
                    
                NewLateBinding.LateCall(ITRTab, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);
              
                    sprValidation_Sheet1.Cells[e.Row, 0].Tag = odj;

                new Control();
                this.Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true).FirstOrDefault().Focus();
            }
        }

        private void sprSchBA_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            
            if (e.AdvanceNext)
            {
                sprSchBA_Sheet1.RowCount += 1;
            }
        }

        private void PicUploadReturn_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            
             if (ChkuploadITR.Checked == true)
            {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();                
                return;
            }
            TPITRMod1.DITLogin();           
            DriverforAutomation driverfor = new DriverforAutomation("Chrome");
            string url = "https://eportal.incometax.gov.in/iec/foservices/#/login";
            driverfor.Navigate(url);
            Application.DoEvents();
            System.Threading.Thread.Sleep(400);

            
            string pan = My.MyProject.Forms.frmOnlineUploadReturn.txtAssesseePAN.Text;
            string pass = My.MyProject.Forms.frmOnlineUploadReturn.txteFilingPwd.Text; 

            driverfor.WaitForElementById("panAdhaarUserId", 10);
            System.Threading.Thread.Sleep(100);
            driverfor.ClickById("panAdhaarUserId");
            driverfor.PerformsendKeysById("panAdhaarUserId", pan);
            driverfor.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button");
            while (!driverfor.Url().Contains("password"))
            {
                Application.DoEvents();                
            }
            driverfor.ClickByXpath("//*[@id='passwordCheckBox']/div/div");
            System.Threading.Thread.Sleep(500);
            driverfor.PerformsendKeysById("loginPasswordField", pass);
            System.Threading.Thread.Sleep(1500);
            driverfor.SelectAndSendEnterkey("loginPasswordField");
            System.Threading.Thread.Sleep(500);
            while (!driverfor.Url().Contains("dashboard"))
            {
                Application.DoEvents();
                if (driverfor.GetContent("body").ToString().Contains("session is currently active"))
                {
                    driverfor.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]");
                }
                if (driverfor.Url().Contains("welcomeScreen"))
                {
                    driverfor.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]");
                }
            }
            System.Threading.Thread.Sleep(100);
            while (driverfor.GetContent("body").ToString().Contains("Loading"))
            {
                Application.DoEvents();
                if (driverfor.DriverClose())
                {
                    return;
                }
            }
           
            driverfor.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;");
            System.Threading.Thread.Sleep(100);
            
            driverfor.ClickByXpath("//*[@id='e-File']/span[2]");
            System.Threading.Thread.Sleep(200);
            driverfor.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span");
            
            System.Threading.Thread.Sleep(300);
            driverfor.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button");
            System.Threading.Thread.Sleep(100);
            
        }

        private void spr80GA_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
           
            txtAmtDonationA.Text = 0.ToString();
            txtELgAmtDonationA.Text = 0.ToString();
            txtCashDonationA.Text = 0.ToString();
            txtOthDonationA.Text = 0.ToString();
            for (int Nn_i = 0; Nn_i <= spr80GA_Sheet1.NonEmptyRowCount - 1; Nn_i++)
            {
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[Nn_i, 7].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[Nn_i, 8].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[Nn_i, 9].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[Nn_i, 10].Value));
            }
            
            
        }

        private void spr80GA_EditChange(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            
            spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 8].Value);
        }

        private void spr80GA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {
            
            TPITRMod1.activeSpread = spr80GA;
        }

        private void mnuPreview_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            
            string strHeader;
            string strFooter = default;

            if (TPITRMod1.activeSpread is null)
            {
                System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
                
            strHeader = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n" + Operators.ConcatenateObject(ActiveControl.Tag, "/n") + "";

            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprTDS16AB":
                    {
                        strFooter = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        break;
                    }

                case "sprTxPayment":
                    {
                        
                        strFooter = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        break;
                    }

                case "sprTDS16A":
                    {
                        
                        strFooter = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        break;
                    }

                case "spr80GA":
                    {
                        
                        strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        break;
                    }

                case "spr80GB":
                    {
                        
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }
                        
                        break;
                    }

                case "spr80GC":
                    {
                        
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }
                        break;
                    }

                case "spr80GD":
                    {
                        
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0)
                        {
                            strFooter = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }
                        break;
                    }

                case "sprSchBA":
                    {
                        
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }
                        break;
                    }
            }
        }
    }
}
