using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string tmpPrint;
            string strAct;
            if (TPITRMod1.activeSpread is null)
            {
                MessageBox.Show(@"Click on sheet after that Click here.");
                return;
            }

            tmpPrint = "/n /n Assessee Name : " + txtFullName.Text + @"/n /n A. Y.  : " + TPITRMod1.strAY + @"/n /n Return of Income : ITR-3 /n /n" + ActiveControl.Tag + "/n";
            strAct = TPITRMod1.activeSpread.Name;
            string argstr = "sprAuditSec";
            if ((strAct ?? "") == (argstr ?? ""))
            {
                if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                {
                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint, null);
                }
            }
            else
            {
                string argstr1 = "sprBusinessActivity";
                if ((strAct ?? "") == (argstr1 ?? ""))
                {
                    if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                    {
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                    }
                }
                else
                {
                    string argstr2 = "sprPLDetails1";
                    if ((strAct ?? "") == (argstr2 ?? ""))
                    {
                    }
                    else
                    {
                        string argstr3 = "sprGoodsTraded";
                        if ((strAct ?? "") == (argstr3 ?? ""))
                        {
                            if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, "" + tmpPrint, null);
                            }
                        }
                        else
                        {
                            string argstr4 = "sprFinishedProduct";
                            if ((strAct ?? "") == (argstr4 ?? ""))
                            {
                                if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                                {
                                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, "" + tmpPrint, null);
                                }
                            }
                            else
                            {
                                string argstr5 = "sprRawmaterial";
                                if ((strAct ?? "") == (argstr5 ?? ""))
                                {
                                    if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                                    {
                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, "" + tmpPrint, null);
                                    }
                                }
                                else
                                {
                                    string argstr6 = "sprSalary";
                                    if ((strAct ?? "") == (argstr6 ?? ""))
                                    {
                                        if (Conversion.Val(txtSalaryIncome.Text) > 0.0)
                                        {
                                            var tmpPrint1 = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text;
                                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, "" + tmpPrint, tmpPrint1);
                                        }
                                    }
                                    else
                                    {
                                        string argstr7 = "sprHouseProperty";
                                        if ((strAct ?? "") == (argstr7 ?? ""))
                                        {
                                            if (Conversion.Val(txtHousePropIncome.Text) > 0.0)
                                            {
                                                var tmpPrint2 = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, "" + tmpPrint, tmpPrint2);
                                            }
                                        }
                                        else
                                        {
                                            string argstr8 = "sprSTCG1";
                                            if ((strAct ?? "") == (argstr8 ?? ""))
                                            {
                                            }
                                            else
                                            {
                                                string argstr9 = "sprSTCG2";
                                                if ((strAct ?? "") == (argstr9 ?? ""))
                                                {
                                                }
                                                else
                                                {
                                                    string argstr10 = "sprSTCG3";
                                                    if ((strAct ?? "") == (argstr10 ?? ""))
                                                    {
                                                        if (sprITRDetails_Sheet1.NonEmptyRowCount > 0)
                                                        {
                                                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                        }
                                                    }
                                                    else
                                                    {
                                                        string argstr11 = "sprSTCG4";
                                                        if ((strAct ?? "") == (argstr11 ?? ""))
                                                        {
                                                            if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                                                            {
                                                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                            }
                                                        }
                                                        else
                                                        {
                                                            string argstr12 = "sprDeduct1";
                                                            if ((strAct ?? "") == (argstr12 ?? ""))
                                                            {
                                                            }
                                                            else
                                                            {
                                                                string argstr13 = "sprDeduct9";
                                                                if ((strAct ?? "") == (argstr13 ?? ""))
                                                                {
                                                                    if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
                                                                    {
                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                    }
                                                                }
                                                                else
                                                                {
                                                                    string argstr14 = "sprCGDeduct";
                                                                    if ((strAct ?? "") == (argstr14 ?? ""))
                                                                    {
                                                                        if (Conversion.Val(txtTotalDeductClaim.Text) > 0.0)
                                                                        {
                                                                            var tmpPrint3 = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
                                                                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint3);
                                                                        }
                                                                    }
                                                                    else
                                                                    {
                                                                        string argstr15 = "sprOSOther";
                                                                        if ((strAct ?? "") == (argstr15 ?? ""))
                                                                        {
                                                                            if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0)
                                                                            {
                                                                                var tmpPrint4 = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                                                                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint4);
                                                                            }
                                                                        }
                                                                        else
                                                                        {
                                                                            string argstr16 = "sprO2";
                                                                            if ((strAct ?? "") == (argstr16 ?? ""))
                                                                            {
                                                                                if (Conversion.Val(txtDTAA.Text) > 0.0)
                                                                                {
                                                                                    var tmpPrint5 = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                                                                                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint5);
                                                                                }
                                                                            }
                                                                            else
                                                                            {
                                                                                string argstr17 = "sprSchUD";
                                                                                if ((strAct ?? "") == (argstr17 ?? ""))
                                                                                {
                                                                                    if (Conversion.Val(txtUD1.Text) > 0.0)
                                                                                    {
                                                                                        var tmpPrint6 = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
                                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint6);
                                                                                    }
                                                                                }
                                                                                else
                                                                                {
                                                                                    string argstr18 = "sprDeduction";
                                                                                    if ((strAct ?? "") == (argstr18 ?? ""))
                                                                                    {
                                                                                        if (Conversion.Val(txtTotalDeduction.Text) > 0.0)
                                                                                        {
                                                                                            var tmpPrint7 = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                                                                                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint7);
                                                                                        }
                                                                                    }
                                                                                    else
                                                                                    {
                                                                                        string argstr19 = "sprSchIFPartenerDetail";
                                                                                        if ((strAct ?? "") == (argstr19 ?? ""))
                                                                                        {
                                                                                            if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
                                                                                            {
                                                                                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                            }
                                                                                        }
                                                                                        else
                                                                                        {
                                                                                            string argstr20 = "sprIncChargebleIT3";
                                                                                            if ((strAct ?? "") == (argstr20 ?? ""))
                                                                                            {
                                                                                                if (Conversion.Val(txtSITAXTotal.Text) > 0.0)
                                                                                                {
                                                                                                    var tmpPrint8 = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                                                                                                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint8);
                                                                                                }
                                                                                            }
                                                                                            else
                                                                                            {
                                                                                                string argstr21 = "sprAdvanceTax";
                                                                                                if ((strAct ?? "") == (argstr21 ?? ""))
                                                                                                {
                                                                                                    if (Conversion.Val(txtTotalAdvanceTax.Text) > 0.0)
                                                                                                    {
                                                                                                        var tmpPrint9 = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                                                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint9);
                                                                                                    }
                                                                                                }
                                                                                                else
                                                                                                {
                                                                                                    string argstr22 = "sprTDS16";
                                                                                                    if ((strAct ?? "") == (argstr22 ?? ""))
                                                                                                    {
                                                                                                        if (Conversion.Val(txtTotalTDS16.Text) > 0.0)
                                                                                                        {
                                                                                                            var tmpPrint10 = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
                                                                                                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint10);
                                                                                                        }
                                                                                                    }
                                                                                                    else
                                                                                                    {
                                                                                                        string argstr23 = "sprTDS16A";
                                                                                                        if ((strAct ?? "") == (argstr23 ?? ""))
                                                                                                        {
                                                                                                            if (Conversion.Val(txtTDS16A.Text) > 0.0)
                                                                                                            {
                                                                                                                var tmpPrint11 = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                                                                                                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint11);
                                                                                                            }
                                                                                                        }
                                                                                                        else
                                                                                                        {
                                                                                                            string argstr24 = "sprTDS26QB";
                                                                                                            if ((strAct ?? "") == (argstr24 ?? ""))
                                                                                                            {
                                                                                                                if (Conversion.Val(txtSellerTDS.Text) > 0.0)
                                                                                                                {
                                                                                                                    var tmpPrint12 = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                                                                                                                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint12);
                                                                                                                }
                                                                                                            }
                                                                                                            else
                                                                                                            {
                                                                                                                string argstr25 = "sprTCS";
                                                                                                                if ((strAct ?? "") == (argstr25 ?? ""))
                                                                                                                {
                                                                                                                    if (Conversion.Val(txtTotalTCS.Text) > 0.0)
                                                                                                                    {
                                                                                                                        var tmpPrint13 = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                                                                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint13);
                                                                                                                    }
                                                                                                                }
                                                                                                                else
                                                                                                                {
                                                                                                                    string argstr26 = "sprITR2SchdTR";
                                                                                                                    if ((strAct ?? "") == (argstr26 ?? ""))
                                                                                                                    {
                                                                                                                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0)
                                                                                                                        {
                                                                                                                            var tmpPrint14 = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                                                                                                                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", tmpPrint14);
                                                                                                                        }
                                                                                                                    }
                                                                                                                    else
                                                                                                                    {
                                                                                                                        string argstr27 = "sprSchBA";
                                                                                                                        if ((strAct ?? "") == (argstr27 ?? ""))
                                                                                                                        {
                                                                                                                            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                                                                                                                            {
                                                                                                                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                            }
                                                                                                                        }
                                                                                                                        else
                                                                                                                        {
                                                                                                                            string argstr28 = "sprMinorIncome";
                                                                                                                            if ((strAct ?? "") == (argstr28 ?? ""))
                                                                                                                            {
                                                                                                                                if (sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                {
                                                                                                                                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                }
                                                                                                                            }
                                                                                                                            else
                                                                                                                            {
                                                                                                                                string argstr29 = "sprITR2SchdFSI";
                                                                                                                                if ((strAct ?? "") == (argstr29 ?? ""))
                                                                                                                                {
                                                                                                                                    if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                    {
                                                                                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                    }
                                                                                                                                }
                                                                                                                                else
                                                                                                                                {
                                                                                                                                    string argstr30 = "sprITR2SchFAC";
                                                                                                                                    if ((strAct ?? "") == (argstr30 ?? ""))
                                                                                                                                    {
                                                                                                                                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                        {
                                                                                                                                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                        }
                                                                                                                                    }
                                                                                                                                    else
                                                                                                                                    {
                                                                                                                                        string argstr31 = "sprITR2SchFAD";
                                                                                                                                        if ((strAct ?? "") == (argstr31 ?? ""))
                                                                                                                                        {
                                                                                                                                            if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                            {
                                                                                                                                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                            }
                                                                                                                                        }
                                                                                                                                        else
                                                                                                                                        {
                                                                                                                                            string argstr32 = "sprITR2SchFAE";
                                                                                                                                            if ((strAct ?? "") == (argstr32 ?? ""))
                                                                                                                                            {
                                                                                                                                                if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                                {
                                                                                                                                                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                                }
                                                                                                                                            }
                                                                                                                                            else
                                                                                                                                            {
                                                                                                                                                string argstr33 = "sprITR2SchFAF";
                                                                                                                                                if ((strAct ?? "") == (argstr33 ?? ""))
                                                                                                                                                {
                                                                                                                                                    if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                                    {
                                                                                                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                                    }
                                                                                                                                                }
                                                                                                                                                else
                                                                                                                                                {
                                                                                                                                                    string argstr34 = "sprITR2SchFAG";
                                                                                                                                                    if ((strAct ?? "") == (argstr34 ?? ""))
                                                                                                                                                    {
                                                                                                                                                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                                        {
                                                                                                                                                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                                        }
                                                                                                                                                    }
                                                                                                                                                    else
                                                                                                                                                    {
                                                                                                                                                        string argstr35 = "sprSchITR2FAA";
                                                                                                                                                        if ((strAct ?? "") == (argstr35 ?? ""))
                                                                                                                                                        {
                                                                                                                                                            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                                            {
                                                                                                                                                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                                            }
                                                                                                                                                        }
                                                                                                                                                        else
                                                                                                                                                        {
                                                                                                                                                            string argstr36 = "sprITR2SchFAB";
                                                                                                                                                            if ((strAct ?? "") == (argstr36 ?? ""))
                                                                                                                                                            {
                                                                                                                                                                if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                                                {
                                                                                                                                                                    TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                                                }
                                                                                                                                                            }
                                                                                                                                                            else
                                                                                                                                                            {
                                                                                                                                                                string argstr37 = "sprITR2CoOwnerProp";
                                                                                                                                                                if ((strAct ?? "") == (argstr37 ?? ""))
                                                                                                                                                                {
                                                                                                                                                                    if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                                                    {
                                                                                                                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                                                    }
                                                                                                                                                                }
                                                                                                                                                                else
                                                                                                                                                                {
                                                                                                                                                                    string argstr38 = "sprTenantDetails";
                                                                                                                                                                    if ((strAct ?? "") == (argstr38 ?? "") && sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                                                                                                                                                                    {
                                                                                                                                                                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, tmpPrint + "", null);
                                                                                                                                                                    }
                                                                                                                                                                }
                                                                                                                                                            }
                                                                                                                                                        }
                                                                                                                                                    }
                                                                                                                                                }
                                                                                                                                            }
                                                                                                                                        }
                                                                                                                                    }
                                                                                                                                }
                                                                                                                            }
                                                                                                                        }
                                                                                                                    }
                                                                                                                }
                                                                                                            }
                                                                                                        }
                                                                                                    }
                                                                                                }
                                                                                            }
                                                                                        }
                                                                                    }
                                                                                }
                                                                            }
                                                                        }
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }
        private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
        {
            txtGrossAgri.Text = Conversions.ToString(Conversion.Val(txtNetAgriIncome.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text));
            if (Conversion.Val(txtGrossAgri.Text) < 0.0)
                txtGrossAgri.Text = Conversions.ToString(0);
        }
        private void txtGrossAgri_TextChanged(object sender, EventArgs e)
        {
            txtAgriIncome.Text = txtGrossAgri.Text;
            txtDeductionChapVIA_TextChanged(null, null);
        }
        private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
            txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
            if (!chkEditGCSetoff.Checked)
            {
                CGSetOff();
            }
        }
        private void sprImmovableAsset_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprImmovableAsset;
        }
        private void sprAOPDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAOPDetails;
        }
        private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA2;
        }
        private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA4;
        }
        private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA3;
        }
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }
        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }
        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }
        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }
        private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }
        private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditSec;
        }
        private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }
        private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduct9;
        }
        private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFinishedProduct;
        }
        private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGoodsTraded;
        }
        private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHouseProperty;
        }
        private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }
        private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2CoOwnerProp;
        }
        private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }
        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }
        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }
        private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
        {
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txtBP115BBF.Text));
        }
        private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }
        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }
        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }
        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }
        private void sprMinorIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprMinorIncome;
        }
        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSOther;
        }
        private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }
        private void sprOSPTI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTI;
        }
        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }
        private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRawmaterial;
        }
        private void sprSalary_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSalary;
        }
        private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSch10AA;
        }
        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }
        private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }
        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }
        private void sprSchUD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchUD;
        }
        private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSTCG4;
        }
    }
}
