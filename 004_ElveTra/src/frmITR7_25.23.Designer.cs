namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        private bool blnLoadFormITR;
        private string streReturnFile;
        private string streReturnFileRevised;
        private string streReturnFileDefective;
        private string streReturnFileIntimation;
        private string strAckDate;
        private string strefilingPwd;

        private void cboReturnType_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-7 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-7 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-7 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-7 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "D";
            if (blnLoadFormITR == false)
            {
                if (cboReturnType.Text == "Revised")
                {
                    if (Microsoft.VisualBasic.FileSystem.Dir(streReturnFileRevised, Microsoft.VisualBasic.FileAttribute.Normal) != "")
                    {
                        this.FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Microsoft.VisualBasic.Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", (Microsoft.VisualBasic.MsgBoxStyle)Microsoft.VisualBasic.MsgBoxStyle.YesNo, "GalreRen IT") == Microsoft.VisualBasic.MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }

                    cboReturnCode.Text = "17";
                    mskRetDate.Text = this.strAckDate;
                }
                else if (cboReturnType.Text == "Rectification")
                {
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtAssesseeName.Focus();
                    if (Microsoft.VisualBasic.FileSystem.Dir(streReturnFileIntimation, Microsoft.VisualBasic.FileAttribute.Normal) != "")
                    {
                        this.FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    else if (Microsoft.VisualBasic.Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", (Microsoft.VisualBasic.MsgBoxStyle)Microsoft.VisualBasic.MsgBoxStyle.YesNo, "GalreRen IT") == Microsoft.VisualBasic.MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }

                    mskRetDate.Text = this.strAckDate;
                }
                else if (cboReturnType.Text == "Defective Return u/s139(9)")
                {
                    if (Microsoft.VisualBasic.FileSystem.Dir(streReturnFileDefective, Microsoft.VisualBasic.FileAttribute.Normal) != "")
                    {
                        this.FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Microsoft.VisualBasic.Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", (Microsoft.VisualBasic.MsgBoxStyle)Microsoft.VisualBasic.MsgBoxStyle.YesNo, "GalreRen IT") == Microsoft.VisualBasic.MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }

                    cboReturnCode.Text = "18";
                    mskRetDate.Text = this.strAckDate;
                }
                else if (Microsoft.VisualBasic.FileSystem.Dir(streReturnFile, Microsoft.VisualBasic.FileAttribute.Normal) != "")
                {
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = System.Drawing.Color.Red;
                }
                else
                {
                    lblFillFrom.Text = "Fill from Computation";
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                }
            }
        }

        private void Label411_Click(object sender, System.EventArgs e)
        {
            System.Diagnostics.Process.Start("http://downloads.example/temp/Instructions_ITR_7_AY_2019-20.pdf");
        }

        private void Label613_Click(object sender, System.EventArgs e)
        {
            System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-07/Validations.pdf#");
        }

        private void lblDSCUseManual_Click(object sender, System.EventArgs e)
        {
            System.Diagnostics.Process.Start("http://downloads.example/temp/ITR7_Checklist.pdf");
        }

        private void PicDSC_Click(object sender, System.EventArgs e)
        {
        }

        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchPTIIncome.Text = (System.Convert.ToDouble(0)).ToString();
            txtSchPTITDS.Text = (System.Convert.ToDouble(0)).ToString();
            txtPassThroughIncome.Text = (System.Convert.ToDouble(0)).ToString();
            for (short intRow = 0, loopTo = (short)(sprPTI_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo; intRow++)
            {
                sprPTI_Sheet1.Cells[intRow, 7].Value = Microsoft.VisualBasic.Conversion.Val(sprPTI_Sheet1.Cells[intRow, 5].Value) - Microsoft.VisualBasic.Conversion.Val(sprPTI_Sheet1.Cells[intRow, 6].Value);
                txtSchPTIIncome.Text = (Microsoft.VisualBasic.Conversion.Val(txtSchPTIIncome.Text) + Microsoft.VisualBasic.Conversion.Val(sprPTI_Sheet1.Cells[intRow, 7].Value)).ToString();
                txtSchPTITDS.Text = (Microsoft.VisualBasic.Conversion.Val(txtSchPTITDS.Text) + Microsoft.VisualBasic.Conversion.Val(sprPTI_Sheet1.Cells[intRow, 8].Value)).ToString();
                if (sprPTI_Sheet1.Cells[intRow, 3].Text != "Sec23FBB" & sprPTI_Sheet1.Cells[intRow, 3].Text != "SectionBIncomeExmptDetails" & sprPTI_Sheet1.Cells[intRow, 3].Text != "SectionCIncomeExmptDetails")
                {
                    txtPassThroughIncome.Text = (Microsoft.VisualBasic.Conversion.Val(txtPassThroughIncome.Text) + Microsoft.VisualBasic.Conversion.Val(sprPTI_Sheet1.Cells[intRow, 7].Value)).ToString();
                }
            }
        }

        private void sprPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprPTI;
        }

        private void lblDITLogin_Click(object sender, System.EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = System.Convert.ToString(3);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = txtAssesseeName.Text;
            if (cboAuditYesNo.Text == "Yes")
            {
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblAudited.Text = System.Convert.ToString(1);
            }
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        private void lblChrome_Click(object sender, System.EventArgs e)
        {
            System.ComponentModel.BackgroundWorker bgw = new System.ComponentModel.BackgroundWorker();
            bgw.DoWork += bwDitLogin_DoWork;
            bgw.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bgw.RunWorkerAsync();
        }

        private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            {
                var withBlock = new ElvaTec.clsLogin();
                withBlock.intAssesseeNo = TPITRMod1.intAssesseeNo;
                withBlock.strAY = TPITRMod1.strAY;
                withBlock.strPAN = txtPAN.Text;
                withBlock.strPWD = strefilingPwd;
                withBlock.strXMLFile = TPITRMod1.strITRFile;
                withBlock.strWebBrowser = "Chrome";
                withBlock.strITR = "ITR-7";
                withBlock.strTask = "Upload";
                withBlock.DIT_Upload_Return();
            }
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
        }

        private void txtHPIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtGrossIncome.Text = (Microsoft.VisualBasic.Conversion.Val(txtHPIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtProfitGains.Text) + Microsoft.VisualBasic.Conversion.Val(txtPartB1CGe.Text) + Microsoft.VisualBasic.Conversion.Val(txtIncomFromOtherSources.Text)).ToString();
        }

        private void txtGrossIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtIncChargbleTotal.Text = (Microsoft.VisualBasic.Conversion.Val(txt7Total.Text) + Microsoft.VisualBasic.Conversion.Val(txtGrossIncome.Text)).ToString();
            if (Microsoft.VisualBasic.Conversion.Val(txtIncChargbleTotal.Text) < 0)
            {
                txtIncChargbleTotal.Text = (System.Convert.ToDouble(0)).ToString();
            }
        }

        private void txtIncChargbleTotal_TextChanged(object sender, System.EventArgs e)
        {
            txtGrossTotalIncome.Text = (Microsoft.VisualBasic.Conversion.Val(txtIncChargbleTotal.Text) - Microsoft.VisualBasic.Conversion.Val(txtCurrentYearLoss.Text)).ToString();
        }

        private void sprOtherAudit_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprOtherAudit_Sheet1.RowCount += 1;
            }
        }

        private void sprMember_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprMember_Sheet1.RowCount += 1;
            }
        }

        private void txtSchAIOthers_TextChanged(object sender, System.EventArgs e)
        {
            txtSchAITotal.Text = (Microsoft.VisualBasic.Conversion.Val(txtPassThroughIncome.Text) + Microsoft.VisualBasic.Conversion.Val(txtSchAIMainObject.Text) + Microsoft.VisualBasic.Conversion.Val(txtSchAIIncidental.Text) + Microsoft.VisualBasic.Conversion.Val(txtSchAIRent.Text) + Microsoft.VisualBasic.Conversion.Val(txtSchAICommission.Text) + Microsoft.VisualBasic.Conversion.Val(txtSchAIDivident.Text) + Microsoft.VisualBasic.Conversion.Val(txtSchAIInterest.Text) + Microsoft.VisualBasic.Conversion.Val(txtSchAIOthers.Text) + Microsoft.VisualBasic.Conversion.Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)).ToString();
        }

        private void txtGrantsReceivedFormGovt_TextChanged(object sender, System.EventArgs e)
        {
            txtOthCurpusTotal.Text = (Microsoft.VisualBasic.Conversion.Val(txtGrantsReceivedFormGovt.Text) + Microsoft.VisualBasic.Conversion.Val(txtGrantsReceivedFromCompanie.Text) + Microsoft.VisualBasic.Conversion.Val(txtOtherDonation.Text) + Microsoft.VisualBasic.Conversion.Val(txtSpecificGrants.Text)).ToString();
        }

        private void sprSchER_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Row == 15)
            {
                TabPage22.Controls.Add(grbITRDetails);
                this.grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = System.Convert.ToString(sprSchER_Sheet1.Cells[e.Row, e.Column].Tag);
                this.ITRDetailsSheet();
            }
            else if (e.Row == 29)
            {
                TabPage22.Controls.Add(grbITRDetails);
                this.grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = System.Convert.ToString(sprSchER_Sheet1.Cells[e.Row, e.Column].Tag);
                this.ITRDetailsSheet();
            }
        }

        private void txtAccumulatedAmount_TextChanged(object sender, System.EventArgs e)
        {
        }

        private bool CorpusFundExempt()
        {
            bool CorpusFundExempt = false;
            for (short intRow = 0, loopTo = (short)(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo; intRow++)
            {
                if (sprRegApprUnderITADtls_Sheet1.Cells[intRow, 0].Text == "12A/12AA/12AB" & (cboReturnFurnished.Text == "139-4A" | cboSecExemptionClaimed.Text.StartsWith("23C")))
                {
                    CorpusFundExempt = true;
                }
            }

            return CorpusFundExempt;
        }

        private bool ScheduleVCExemption()
        {
            bool ScheduleVCExemption = false;
            for (short intRow = 0, loopTo = (short)(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1); intRow <= loopTo; intRow++)
            {
                if (sprRegApprUnderITADtls_Sheet1.Cells[intRow, 0].Text != "10(23AAA)" & sprRegApprUnderITADtls_Sheet1.Cells[intRow, 0].Text != "13B")
                {
                    ScheduleVCExemption = true;
                }
            }

            return ScheduleVCExemption;
        }

        private void txtSurcharge25_TextChanged(object sender, System.EventArgs e)
        {
            txtTotSurcharge.Text = (Microsoft.VisualBasic.Conversion.Val(txtSurcharge.Text) + Microsoft.VisualBasic.Conversion.Val(txtSurcharge25.Text)).ToString();
        }

        private void txtSchAITotal_TextChanged(object sender, System.EventArgs e)
        {
            txtPreYrAggrIncome.Text = (Microsoft.VisualBasic.Conversion.Val(txtSchAITotal.Text)).ToString();
        }
    }
}
