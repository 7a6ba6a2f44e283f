using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string strGrid;
            if (TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            strGrid = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 /n /n", this.ActiveControl.Tag), "/n"));
            string strFooter = string.Empty;
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprAuditSec":
                    {
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprManagingCompany":
                    {
                        if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprMemberInfo":
                    {
                        if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprHouseProperty":
                    {
                        if (Conversion.Val(this.txtHPTotal.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal: " + this.txtHPTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprSTCG4":
                    {
                        if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprDeduct9":
                    {
                        if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprCGDeduct":
                    {
                        if (Conversion.Val(this.txtTotalDeductClaim.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalDeductClaim.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprSch10AA":
                    {
                        if (Conversion.Val(this.txtTotal10AA.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotal10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprOSOther":
                    {
                        if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprO2":
                    {
                        if (Conversion.Val(this.txtDTAA.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtDTAA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprSchUD":
                    {
                        if (Conversion.Val(this.txtUD1.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtUD1.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprDeduction":
                    {
                        if (Conversion.Val(this.txtTotalDeduction.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(this.txtSITAXTotal.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(this.txtTotalAdvanceTax.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if (Conversion.Val(this.txtTotalTDS2.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalTDS2.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (Conversion.Val(this.txtTotalTDS3.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalTDS3.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if (Conversion.Val(this.txtTotalTCS.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchdTR":
                    {
                        if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }

                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strGrid, strFooter);
                        }

                        break;
                    }
            }
        }



        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSchBA;
        }

        private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GGA;
        }

        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            ToolTip2.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
        }

        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip2.SetToolTip(PicImportJson, "Import json File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            ToolTip2.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip2.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip2.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            ToolTip2.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip2.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip2.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void picValidateXML_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip2.SetToolTip(this.picValidateJson, "Validate json File with json Validator [F7]");
        }

        private void txtTaxPayable_TextChanged(object sender, EventArgs e)
        {
            this.txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTaxPayable.Text))));
        }

        private void txtRefund_TextChanged(object sender, EventArgs e)
        {
            this.txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtRefund.Text))));
        }

        private void MaximiseSpread(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 3));
            sprActiveCintrol.BringToFront();
        }

        private void MinimisedSprad(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 3));
        }

        private void sprAuditSec_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAuditSec_Sheet1.RowCount += 1;
            }
        }

        private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprAuditSec;
        }

        private void sprManagingCompany_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprManagingCompany_Sheet1.RowCount += 1;
            }
        }

        private void sprMemberInfo_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprMemberInfo_Sheet1.RowCount += 1;
            }
        }

        private void sprManagingCompany_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprManagingCompany;
        }

        private void sprOS2_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprOS2;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprOS2_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprOS2;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprMemberInfo_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprMemberInfo;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprMemberInfo_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprMemberInfo;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprExempt_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprOtherExemptDetails;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprExempt_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprOtherExemptDetails;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprMemberInfo_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprMemberInfo;
        }

        private void sprBusinessActivity_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprBusinessActivity_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAE_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAE;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAE;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAF;
        }

        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprITR2SchFAG;
        }

        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprSchITR2FAA;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprSchITR2FAA;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprSchITR2FA2_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprSchITR2FA2;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprSchITR2FA2_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprSchITR2FA2;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprSchITR2FA3_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprSchITR2FA3;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprSchITR2FA3_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprSchITR2FA3;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprSchITR2FA4_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprSchITR2FA4;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprSchITR2FA4_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprSchITR2FA4;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprITR2SchFAB_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAB;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprITR2SchFAB_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAB;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprITR2SchFAC_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAC;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprITR2SchFAC_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAC;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprITR2SchFAD_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAD;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprITR2SchFAD_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAD;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprITR2SchFAF_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAF;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprITR2SchFAF_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAF;
            this.MinimisedSprad(sprActiveCintrol);
        }

        private void sprITR2SchFAG_Enter(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAG;
            this.MaximiseSpread(sprActiveCintrol);
        }

        private void sprITR2SchFAG_Leave(object sender, EventArgs e)
        {
            Control sprActiveCintrol = this.sprITR2SchFAG;
            this.MinimisedSprad(sprActiveCintrol);
        }



        private string FormatRoman(int n, byte bytCase)
        {
            //Find the Roman equivalent of an integer n, for 0 <= n <= 4999.
            string FormatRoman;
            if (n == 0)
            {
                FormatRoman = "0";
            }
            else
            {
                string sPad;
                if (bytCase == 1)
                {
                    sPad = "IVXLCDM";
                }
                else
                {   //lower case
                    sPad = "ivxlcdm";
                }

                int ndx0 = Math.Abs(n);
                string sN = "";
                int ndx = 1;
                do
                {
                    int i = ndx0 % 10;
                    ndx0 = ndx0 / 10;
                    switch (i)
                    {
                        case int n1 when 0 <= n1 && n1 <= 3:
                            {
                                sN = sN.PadLeft(i + Strings.Len(sN), Conversions.ToChar(Strings.Mid(sPad, ndx, 1)));
                                break;
                            }

                        case 4:
                            {
                                sN = Strings.Mid(sPad, ndx, 2) + sN;
                                break;
                            }

                        case int n2 when 5 <= n2 && n2 <= 8:
                            {
                                sN = Strings.Mid(sPad, ndx + 1, 1) + sN.PadLeft(i - 5 + Strings.Len(sN), Conversions.ToChar(Strings.Mid(sPad, ndx, 1)));
                                break;
                            }

                        case 9:
                            {
                                sN = Strings.Mid(sPad, ndx, 1) + Strings.Mid(sPad, ndx + 2, 1) + sN;
                                break;
                            }
                    }
                    ndx = ndx + 2;
                }
                while (ndx <= 5);
                sN = sN.PadLeft(ndx0 + Strings.Len(sN), 'M');
                if (n < 0)
                    sN = '-' + sN;
                FormatRoman = sN;
            }

            return FormatRoman;

        }

        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void Label351_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-06/CBDT_e-Filing_ITR%205_Validation%20Rules_V%201.0.pdf#");
        }


    }
}
