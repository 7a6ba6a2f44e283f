using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR4U_25 : System.Windows.Forms.Form
    {
        private void PicPrint_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            Cursor = Cursors.WaitCursor;
            WordITRV_Preview();
            Cursor = Cursors.Default;
        }

        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                this.blnSaveReturn = true;
                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                    return;
                }
                string strFileToSave;
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"R";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"I";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"D";
                }
                else
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY;
                }
                string itrDirecoty = TPITRMod1.DBPath + @"\ITR";
                if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(itrDirecoty))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(itrDirecoty);
                }
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileToSave))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileToSave);
                }
                if (Conversions.ToBoolean(GenerateJson(strFileToSave)) == false)
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                if (TPITRMod1.blnSaveinDB)
                {
                    var objSaveXML = new clsSaveXMLtoDB();
                    objSaveXML.savefilestoDB("ITR4", strFileToSave);
                }
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = System.Drawing.Color.Red;
                this.blnSaveReturn = false;
            }

            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                string strProcName = "frmITR4S - PicSave_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            TabControl1.SelectTab(12);
            CheckJsonFileForValidation(0);
        }

        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
        }

        private void PicImportJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void txt87A_TextChanged(object sender, EventArgs e)
        {
            this.txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(this.sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                var argControl = TabControl1;
                string argMethodName = "SelectTab";
                var argsArray2 = new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag };
                var xx = argsArray2;
                bool[] argCopyBack = new bool[] { true };
                bool[] CopyBack = argCopyBack;
                NewLateBinding.LateCall(argControl, null, argMethodName, argsArray2, null, null, argCopyBack, true);
                if (CopyBack[0])
                {
                    FarPoint.Win.Spread.Cell argo = sprValidation_Sheet1.Cells[e.Row, 0];
                    var localObjectValue = RuntimeHelpers.GetObjectValue(xx[0]);
                    RuntimeHelpers.GetObjectValue(localObjectValue);
                    argo.Tag = localObjectValue;
                }
                var ctl = new System.Windows.Forms.Control();
                ctl = Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true).FirstOrDefault();
                ctl.Focus();
            }
        }

        private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
        }

        private void spr44AE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtPIncFrmHVehicles.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = (int)(spr44AE_Sheet1.NonEmptyRowCount - 1L); i <= loopTo; i++)
                txtPIncFrmHVehicles.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr44AE_Sheet1.Cells[i, 4].Value)));
        }

        private void picValidateJson_Click(object sender, EventArgs e)
        {
            var ObjJsonValidation = new JsonValidationSW();
            ObjJsonValidation.ITRSelection("4U","");
        }

        private void txtPAN_LostFocus(object sender, EventArgs e)
        {
            txtPAN.Text = Strings.UCase(txtPAN.Text);
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void sprOS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(this.sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false))
            {
                { var sprOS_Sheet1Ref = sprOS_Sheet1; TPITRMod1.Set80ComboCellTypeText("89A", (short)e.Row, ref sprOS_Sheet1Ref); }
            }
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            string strSheetName = TPITRMod1.activeSpread.Name;
            switch (strSheetName ?? "")
            {
                case "spr80GA":
                    {
                        {
                            spr80GA_Change(null, null);
                            break;
                        }
                    }

                case "spr80GB":
                    {
                        {
                            spr80GB_Change(null, null);
                            break;
                        }
                    }

                case "spr80GC":
                    {
                        {
                            spr80GC_Change(null, null);
                            break;
                        }
                    }

                case "spr80GD":
                    {
                        {
                            spr80GD_Change(null, null);
                            break;
                        }
                    }

                case "sprTDSOnSalary":
                    {
                        {
                            sprTDSOnSalary_Change(null, null);
                            break;
                        }
                    }

                case "sprTaxPayment":
                    {
                        {
                            sprTaxPayment_Change(null, null);
                            break;
                        }
                    }

                case "sprTDSOnOthThanSal":
                    {
                        {
                            sprTDSOnOthThanSal_Change(null, null);
                            break;
                        }
                    }

                case "sprTCS":
                    {
                        {
                            sprTCS_Change(null, null);
                            break;
                        }
                    }

                case "sprExemptIncome":
                    {
                        {
                            sprExemptIncome_Change(null, null);
                            break;
                        }
                    }

                case "sprGST":
                    {
                        {
                            sprGST_Change(null, null);
                            break;
                        }
                    }

                case "sprHPInterest":
                    {
                        {
                            sprHPInterest_Change(null, null);
                            break;
                        }
                    }

                case "sprInt80E":
                    {
                        {
                            sprInt80E_Change(null, null);
                            break;
                        }
                    }

                case "sprInt80EE":
                    {
                        {
                            sprInt80EE_Change(null, null);
                            break;
                        }
                    }

                case "sprInt80EEA":
                    {
                        {
                            sprInt80EEA_Change(null, null);
                            break;
                        }
                    }

                case "sprInt80EEB":
                    {
                        {
                            sprInt80EEB_Change(null, null);
                            break;
                        }
                    }
                case "spr80CDetails":
                    {
                        {
                            spr80CDetails_Change(null, null);
                            break;
                        }
                    }
                case "spr80DHealthIns1a":
                    {
                        {
                            spr80DHealthIns1a_Change(null, null);
                            break;
                        }
                    }
                case "spr80DHealthIns1b":
                    {
                        {
                            spr80DHealthIns1b_Change(null, null);
                            break;
                        }
                    }
                case "spr80DHealthIns2a":
                    {
                        {
                            spr80DHealthIns2a_Change(null, null);
                            break;
                        }
                    }
                case "spr80DHealthIns2b":
                    {
                        {
                            spr80DHealthIns2b_Change(null, null);
                            break;
                        }
                    }
            }
        }

        private void mnuPreview_Click(object sender, EventArgs e)
        {
            string strFootNote = null;
            if (TPITRMod1.activeSpread == null)
            {
                System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            string strHeaderNote = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-4S /n /n", this.ActiveControl.Tag), "/n"));
            switch (TPITRMod1.activeSpread.Name)
            {
                case "sprTDSOnSalary":
                    {
                        strFootNote = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "sprTaxPayment":
                    {
                        strFootNote = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "sprTDSOnOthThanSal":
                    {
                        strFootNote ="/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "sprTCS":
                    {
                        strFootNote = "/fz\"9\"/fb1/rTotal:" + txtTCSTotAmtClaimed.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "spr80GA":
                    {
                        strFootNote = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "spr80GB":
                    {
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0.0)
                        {
                            strFootNote = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0.0)
                        {
                            strFootNote = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0.0)
                        {
                            strFootNote = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                        break;
                    }
            }
        }

        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string strFootNote = null;
            if (TPITRMod1.activeSpread == null)
            {
                System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            string strHeaderNote = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-4S /n /n", this.ActiveControl.Tag), "/n"));
            switch (TPITRMod1.activeSpread.Name)
            {
                case "sprTDSOnSalary":
                    {
                        strFootNote = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "sprTaxPayment":
                    {
                        strFootNote = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "sprTDSOnOthThanSal":
                    {
                        strFootNote ="/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "sprTCS":
                    {
                        strFootNote = "/fz\"9\"/fb1/rTotal:" + txtTCSTotAmtClaimed.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "spr80GA":
                    {
                        strFootNote = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                            break;
                        }
                    }

                case "spr80GB":
                    {
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0.0)
                        {
                            strFootNote ="/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0.0)
                        {
                            strFootNote ="/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0.0)
                        {
                            strFootNote = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeaderNote, strFootNote);
                        break;
                    }
            }
        }

        private void spr80GA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        private void spr80GB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        private void spr80GD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        private void sprTaxPayment_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTaxPayment;
        }

        private void sprTCS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprTDSOnSalary_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDSOnSalary;
        }

        private void Label49_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%204_Validation%20Rules_AY%202024-25_V1.0.pdf#");
        }

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }
        }

        private void picValidateJson_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {

        }

        private void txtSalaryInterestPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotal44AE.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) - Conversion.Val(txtSalaryInterestPaid.Text));
        }

        private void txtTotal44AE_TextChanged(object sender, EventArgs e)
        {
            txtTotalBP.Text = Conversions.ToString(Conversion.Val(txtTotal44AD.Text) + Conversion.Val(txt44ADA.Text) + Conversion.Val(txtTotal44AE.Text));
        }

        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            ElvaTec.clsLogin ObjLogin = new ElvaTec.clsLogin();
               {
                ObjLogin.intAssesseeNo = TPITRMod1.intAssesseeNo;
                ObjLogin.strAY = TPITRMod1.strAY;
                ObjLogin.strPAN = txtPAN.Text;
                ObjLogin.strPWD = strefilingPwd;
                   ObjLogin.strXMLFile = TPITRMod1.strITRFile ;
                   ObjLogin.strWebBrowser = "Chrome";
                ObjLogin.strITR= "ITR-4";
                 ObjLogin.strTask = "Upload" ;
            };
            ObjLogin.DIT_Upload_Return();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {

        }
    }
}
