using System;
using System.Diagnostics;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        private void sprTCS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }
        private void sprTDS16_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16;
        }
        private void sprTDS16A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }
        private void sprTDS26QB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }
        private void sprTenantDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTenantDetails;
        }
        private void sprITR2SchdFSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }
        private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSchBA_Sheet1.RowCount += 1;
            }
        }
        private void PicUploadReturn_Click(object sender, System.EventArgs e)
        {
            var bwDitLogin = new System.ComponentModel.BackgroundWorker();         // Connect with Dit Login

            if (ChkuploadITR.Checked == true)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
                return;
            }
            bwDitLogin.DoWork += bwDitLogin_DoWork;
            bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bwDitLogin.RunWorkerAsync();
        }
        private void txtRefund_TextChanged(object sender, System.EventArgs e)
        {
            txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }
        private void txtTaxPayable_TextChanged(object sender, System.EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
        }

        private void PicFillFrmComputation_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateXML, "Generate Json [F6]");
        }

        private void PicImportXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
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
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]" );
        }

        private void PicValidateData_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void picValidateXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateXML, "Validate Json File with Json Validator [F7]");
        }

        private void sprDEP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (blnAutoCalculate == true)
                sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[ 13 , 2].Value);
        }
        private string FormatRoman(int n, byte bytCase)
        {
            string FormatRoman;
            if (n == 0)
            {
                FormatRoman = "0";
            }
            else
            {
                string Ro;
                // Type of roman numerals.
                if (bytCase == 1)
                {
                    // Upper case.
                    Ro = "IVXLCDM";
                }
                else
                {
                    // Lower case.
                    Ro = "ivxlcdm";
                }

                var str = "";
                int L = Math.Abs(n); // Remove sign
                                     // Start from the right (lowest value), and work towards
                                     // the left (higher value).
                int r = 1;
                do
                {
                    int C = L % 10;
                    L /= 10;
                    int argMo = C;
                    if (argMo >= 0 && argMo <= 3)
                    {
                        // "I", "II", "III"
                        str = str.PadLeft(C + Strings.Len(str), Conversions.ToChar(Strings.Mid(Ro, r, 1)));
                    }
                    else if (argMo == 4)
                    {
                        // "IV": "XL", "CD", "MMMM"...
                        str = Strings.Mid(Ro, r, 2) + str;
                    }
                    else if (argMo >= 5 && argMo <= 8)
                    {
                        // "VI", "VII..."
                        str = Strings.Mid(Ro, r + 1, 1) + str.PadLeft(C - 5 + Strings.Len(str), Conversions.ToChar(Strings.Mid(Ro, r, 1)));
                    }
                    else if (argMo == 9)
                    {
                        // "IX", "XC"...
                        str = Strings.Mid(Ro, r, 1) + Strings.Mid(Ro, r + 2, 1) + str;
                    }

                    r += 2;
                }
                while (r <= 5);

                // Remainder: "M", "MM"...
                str = str.PadLeft(L + Strings.Len(str), 'M');

                // Restore the sign.
                if (n < 0)
                {
                    str = "-" + str;
                }

                FormatRoman = str;

            }

            return FormatRoman;
        }

        private void PicDSC_Click(object sender, System.EventArgs e)
        {
        }

        private void lblDSCUseManual_Click(object sender, System.EventArgs e)
        {
            Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");

        }

        private void Label112_Click(object sender, System.EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-05/CBDT_e-Filing_ITR%203_Validation%20Rules_V%201.0.pdf#");

        }
        private void MaximiseSpread(System.Windows.Forms.Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2d);
            sprActiveCintrol.BringToFront();
        }

        private void MinimisedSprad(System.Windows.Forms.Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2d);
        }
        private void sprSchITR2FAA_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchITR2FAA);
        }

        private void sprEIagri_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprEIagri_Sheet1.RowCount += 1;
            }
        }

        private void sprEIagri_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprEIagri);
        }

        private void sprEIagri_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprEIagri);
        }

        private void sprITR2SchFAB_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAB);
        }
        private void sprITR2SchFAC_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAC);
        }

        private void sprITR2SchFAC_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAC);
        }
        private void sprITR2SchFAD_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAD);
        }

        private void sprITR2SchFAE_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAE);
        }

        private void sprITR2SchFAF_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAF);
        }

        private void sprSchBA_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchBA);
        }

        private void sprSchBA_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchBA);
        }

        private void sprUnlisted_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }

        private void sprAOPDetails_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprAOPDetails);
        }

        private void sprAOPDetails_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprAOPDetails);
        }
        private void sprITR2SchFAG_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAG);
        }

        private void sprSchITR2FA2_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA2);
        }

        private void sprSchITR2FA2_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA2);
        }

        private void sprSchITR2FA3_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA3);
        }

        private void sprSchITR2FA3_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA3);
        }

        private void sprSchITR2FA4_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA4);
        }

        private void sprSchITR2FA4_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA4);
        }

        private void sprOSOther_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprOSOther);
        }

        private void sprOSOther_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprOSOther);
        }
        private void sprOS2_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprOS2);
        }

        private void sprOS2_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprOS2);
        }

        private void sprOSSI_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprOSSI);
        }

        private void sprOSSI_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprOSSI);
        }

        private void sprOSPTI_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprOSPTI);
        }

        private void sprOSPTI_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprOSPTI);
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
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);

            for (short i = 0, loopTo = (short)(sprPTI_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                sprPTI_Sheet1.Cells[i, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[i, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[i, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 8].Value));
                if (Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                {

                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 7].Value));
                }
            }
        }

        private void sprPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPTI;
        }

        private void sprSchICDS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSchICDS_Sheet1.RowCount += 1;
            }
        }

        private void sprSchICDS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchICDSTotalNegative.Text = Conversions.ToString(0);
            txtSchICDSTotal.Text = Conversions.ToString(0);
            double ComDebit = 0.0, ComCredit = 0.0;
            for (short i = 0, loopTo = (short)(sprSchICDS_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(sprSchICDS_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprSchICDS_Sheet1.Cells[i, 2].Value));
                ComDebit = ComDebit + Conversion.Val(sprSchICDS_Sheet1.Cells[i, 1].Value);
                ComCredit = ComCredit + Conversion.Val(sprSchICDS_Sheet1.Cells[i, 2].Value);
            }
            txtSchICDSTotal.Text = Conversions.ToString(ComDebit);
            txtSchICDSTotalNegative.Text = Conversions.ToString(ComCredit);
            sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
            sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
        }

        private void sprSchICDS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchICDS;
        }

        private void lblDITLogin_Click(object sender, System.EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(3);
            }
            else
            {
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);
            }

            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
            {
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
            }

            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }
        private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e) // Login into ITServices Portel
        {
            var objDITLogin = new ElvaTec.clsLogin
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = txtPAN.Text,
                strPWD = strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-3",
                strTask = "Upload"
            };
            objDITLogin.DIT_Upload_Return();
        }
        private void sprImmovableAsset_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprImmovableAsset_Sheet1.RowCount += 1;
            }
        }

        private void sprBankForeign_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }

        private void picFin_Click(object sender, System.EventArgs e)
        {
            Process.Start(System.Windows.Forms.Application.StartupPath + @"\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo.ToString() + " Fin D");

        }

        private void btnBussMaster_Click(object sender, System.EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.Show();
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        private void sprSTCG_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {

        }

        private void txtSTCGSpecialRateIndiaDTAA_TextChanged(object sender, System.EventArgs e)
        {
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
            txtSTCGDTAARate.Text = txtSTCGSpecialRateIndiaDTAA.Text;
        }

        private void txtLTCGSpecialRateIndiaDTAA_TextChanged(object sender, System.EventArgs e)
        {
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
            txtLTCGDTAARate.Text = txtLTCGSpecialRateIndiaDTAA.Text;
        }

        private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalSTCGDTAA.Text = Conversions.ToString(0);
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = (short)(sprSTCG4_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                if (Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "Yes", false) == 0)
                {
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                }
                else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[i, 9].Value, 0, false))))
                {
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                }
            }
        }

        private void sprDeduct9_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Condition 2  Deduction U/s 54EC,54F,54B  Cannot Exceed Taxable LTCG   asset on 23/07/2024
            double dbl = 0;
            for (short i = 0, loopTo = (short)(sprDeduct9_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
            {
                sprDeduct9_Sheet1.Cells[i, 9].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprDeduct9_Sheet1.Cells[i, 5].Value) > Conversion.Val(sprDeduct9_Sheet1.Cells[i, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[i, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[i, 5].Value)));
                dbl = dbl + Conversion.Val(sprDeduct9_Sheet1.Cells[i, 0].Value);
            }

            txtTotalLTCGDTAA.Text = Conversions.ToString(Math.Round(dbl, 0));
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
        }
        private void sprCGDeduction54_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54B_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction115F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54.Text = "";
            for (int i = 0, loopTo = sprCGDeduction54_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(sprCGDeduction54_Sheet1.Cells[i, 4].Value));
        }

    }
}
