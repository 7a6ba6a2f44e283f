using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net.NetworkInformation;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using BriteRex.API21;
using ElveTra.My;
using static ElvaTec.clsLogin;



namespace ElveTra
{
    public partial class frmITR4_26 
    {
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                blnSaveReturn = true;
                string strPath;
                if ( Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                    return;
                }
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I");
                }

                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D");
                }

                else
                {
                    strPath = (TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY);
                }
                string strFolder = TPITRMod1.DBPath + "\\ITR";
                if ( ! Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(strFolder))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(strFolder);
                }
                if ( Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strPath))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strPath);
                }
                if ( ! Conversions.ToBoolean(GenerateJson(strPath)))
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                if (TPITRMod1.blnSaveinDB)
                {
                    var objsavedb = new clsSaveXMLtoDB();
                    objsavedb.savefilestoDB("ITR4", strPath);
                }
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = Color.Red;
                blnSaveReturn = false;
            }
            catch (Exception exc)
            {
                ProjectData.SetProjectError(exc);
                Exception ex = exc;
                string strFunctionName = "frmITR4S - PicSave_Click";
                ClsError.LogError(ref strFunctionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicValidateData_Click(object sender, EventArgs e)
        {
            TabControl1.SelectTab(11);
            CheckJsonFileForValidation(0);
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicGenerateJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicImportJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR" + ") [F3]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txt87A_TextChanged(object sender, EventArgs e)
        {
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false)))
            {
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, null, true);
                string ctrls = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag);
                Control txtCtrl = this.Controls.Find(ctrls, true).FirstOrDefault();
                txtCtrl.Focus();
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1;
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr44AE_Change(object sender, ChangeEventArgs e)
        {
            txtPIncFrmHVehicles.Text = Conversions.ToString(0);
            int loopTo = (short)(spr44AE_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i = (short)unchecked(i + 1))
                txtPIncFrmHVehicles.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) + Conversion.Val(spr44AE_Sheet1.Cells[i, 4].Value));
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void picValidateJson_Click(object sender, EventArgs e)
        {
            var objValidateJson = new JsonValidationSW();
            objValidateJson.ITRSelection("4", "");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtPAN_LostFocus(object sender, EventArgs e)
        {
            txtPAN.Text = Strings.UCase(txtPAN.Text);
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprOS_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false)))
            {
                string strVal = "89A";
                short intRow = unchecked((short)e.Row);
                SheetView sheet = sprOS_Sheet1;
                TPITRMod1.Set80ComboCellTypeText(strVal, intRow, ref sheet);
                sprOS_Sheet1 = sheet;
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            if ( Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                sprHouseProperty_Change(null, null);
                return;
            }
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            string switchExpr = TPITRMod1.activeSpread.Name;
            switch (switchExpr ?? "")
            {
                case "sprSalAllowance":
                    {
                        sprSalAllowance_Change(null, null);
                        break;
                    }

                case "sprTDSOnSalary":
                    {
                        sprTDSOnSalary_Change(null, null);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        sprTaxPayment_Change(null, null);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        sprTDSOnOthThanSal_Change(null, null);
                        break;
                    }

                case "sprTCS":
                    {
                        sprTCS_Change(null, null);
                        break;
                    }

                case "sprExemptIncome":
                    {
                        sprExemptIncome_Change(null, null);
                        break;
                    }

                case "spr80GA":
                    {
                        spr80GA_Change(null, null);
                        spr80GB_Change(null, null);
                        spr80GC_Change(null, null);
                        spr80GD_Change(null, null);
                        break;
                    }

                case "sprHPInterest":
                    {
                        sprHPInterest_Change(null, null);
                        break;
                    }

                case "sprInt80E":
                    {
                        sprInt80E_Change(null, null);
                        break;
                    }

                case "sprInt80EE":
                    {
                        sprInt80EE_Change(null, null);
                        break;
                    }

                case "sprInt80EEA":
                    {
                        sprInt80EEA_Change(null, null);
                        break;
                    }

                case "sprInt80EEB":
                    {
                        sprInt80EEB_Change(null, null);
                        break;
                    }

                case "spr80CDetails":
                    {
                        spr80CDetails_Change(null, null);
                        break;
                    }

                case "spr80DHealthIns1a":
                    {
                        spr80DHealthIns1a_Change(null, null);
                        break;
                    }

                case "spr80DHealthIns1b":
                    {
                        spr80DHealthIns1b_Change(null, null);
                        break;
                    }

                case "spr80DHealthIns2a":
                    {
                        spr80DHealthIns2a_Change(null, null);
                        break;
                    }

                case "spr80DHealthIns2b":
                    {
                        spr80DHealthIns2b_Change(null, null);
                        break;
                    }
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void mnuPreview_Click(object sender, EventArgs e)
        {
            string strfooter = default;
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            string strheader = Conversions.ToString("/n " + "/n Assessee Name : " + this.txtFullName.Text + "/n " + "/n A. Y.  : " + TPITRMod1.strAY + "/n " + "/n Return of Income : ITR-4S " + "/n " + "/n" + this.ActiveControl.Tag + "/n");
            string switchExpr = TPITRMod1.activeSpread.Name;
            switch (switchExpr ?? "")
            {
                case "sprTDSOnSalary":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTCS":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtTCSTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "spr80GA":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "spr80GB":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationB.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationC.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationD.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string strfooter = default;
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            string strheader = Conversions.ToString("/n " + "/n Assessee Name : " + this.txtFullName.Text + "/n " + "/n A. Y.  : " + TPITRMod1.strAY + "/n " + "/n Return of Income : ITR-4S " + "/n " + "/n" + this.ActiveControl.Tag + "/n");
            string switchExpr = TPITRMod1.activeSpread.Name;
            switch (switchExpr ?? "")
            {
                case "sprTDSOnSalary":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "sprTCS":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtTCSTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "spr80GA":
                    {
                        strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        break;
                    }

                case "spr80GB":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationB.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationC.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(this.txtELgAmtDonationD.Text) > 0d)
                        {
                            strfooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strheader, strfooter);
                        }

                        break;
                    }
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprTaxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTaxPayment;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void sprTDSOnSalary_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDSOnSalary;
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void Label49_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%204_Validation%20Rules_AY%202024-25_V1.0.pdf#");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            if (this.ChkuploadITR.Checked)
            {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void picValidateJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtSalaryInterestPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotal44AE.Text =  Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) - Conversion.Val(txtSalaryInterestPaid.Text));
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtTotal44AE_TextChanged(object sender, EventArgs e)
        {
            txtTotalBP.Text = Conversions.ToString(Conversion.Val(txtTotal44AD.Text) + Conversion.Val(txt44ADA.Text) + Conversion.Val(txtTotal44AE.Text));
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmWebBrowser.lblDOB.Text = this.mskDOB.Text;
            My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);
            My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            My.MyProject.Forms.frmWebBrowser.lblUseID.Text = this.txtPAN.Text;
            My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(this.txtFirstName.Text + " " + this.txtMiddleName.Text + " " + this.txtLastName.Text);
            My.MyProject.Forms.frmWebBrowser.Show();
            My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            var objLogin = new ElvaTec.clsLogin()
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = this.txtPAN.Text,
                strPWD = this.strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-4",
                strTask = "Upload"
            };
            objLogin.DIT_Upload_Return();
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtGTO6Per_TextChanged(object sender, EventArgs e)
        {
            txtTotal44AD.Text = Conversions.ToString(Conversion.Val(this.txtGTO6Per.Text) + Conversion.Val(this.txtGTO8Per.Text));
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtTotal44AD_TextChanged(object sender, EventArgs e)
        {
            txtTotalBP.Text = Conversions.ToString(Conversion.Val(this.txtTotal44AD.Text) + Conversion.Val(this.txt44ADA.Text) + Conversion.Val(this.txtTotal44AE.Text));
        }

        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void txtTotalBP_TextChanged(object sender, EventArgs e)
        {
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalBP.Text));
        }
    }
}
