using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : global::System.Windows.Forms.Form
    {
        private void mnuPrint_Click(object sender, global::System.EventArgs e)
        {
            string s1 = null;
            if (TPITRMod1.activeSpread == null)
            {
                global::System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            string s = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 /n /n", this.ActiveControl.Tag), "/n"));
            string name = TPITRMod1.activeSpread.Name;
            switch (name)
            {
                case "sprAuditSec":
                    if (this.sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprBusinessActivity":
                    if (this.sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprGoodsTraded":
                    if (this.sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprFinishedProduct":
                    if (this.sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprRawmaterial":
                    if (this.sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprSalary":
                    if (Conversion.Val(this.txtSalaryIncome.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal: " + this.txtSalaryIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprHouseProperty":
                    if (Conversion.Val(this.txtHousePropIncome.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal: " + this.txtHousePropIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprSTCG3":
                    if (this.sprITRDetails_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprSTCG4":
                    if (this.sprSTCG4_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprDeduct9":
                    if (this.sprDeduct9_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprCGDeduct":
                    if (Conversion.Val(this.txtTotalDeductClaim.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtTotalDeductClaim.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprOSOther":
                    if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtOtherGrossIncome.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprO2":
                    if (Conversion.Val(this.txtDTAA.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtDTAA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprSchUD":
                    if (Conversion.Val(this.txtUD1.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtUD1.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprDeduction":
                    if (Conversion.Val(this.txtTotalDeduction.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtTotalDeduction.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprSchIFPartenerDetail":
                    if (this.sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprIncChargebleIT3":
                    if (Conversion.Val(this.txtSITAXTotal.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtSITAXTotal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprAdvanceTax":
                    if (Conversion.Val(this.txtTotalAdvanceTax.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtTotalAdvanceTax.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprTDS16":
                    if (Conversion.Val(this.txtTotalTDS16.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTDS16.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprTDS16A":
                    if (Conversion.Val(this.txtTDS16A.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtTDS16A.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprTDS26QB":
                    if (Conversion.Val(this.txtSellerTDS.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtSellerTDS.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprTCS":
                    if (Conversion.Val(this.txtTotalTCS.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtTotalTCS.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprITR2SchdTR":
                    if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0.0)
                    {
                        s1 = "/fz\"9\"/fb1/rTotal:" + this.txtTotTaxOnFSI.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    }
                    break;
                case "sprSchBA":
                    if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprMinorIncome":
                    if (this.sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprITR2SchdFSI":
                    if (this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprITR2SchFAC":
                    if (this.sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprITR2SchFAD":
                    if (this.sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprITR2SchFAE":
                    if (this.sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprITR2SchFAF":
                    if (this.sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprITR2SchFAG":
                    if (this.sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprSchITR2FAA":
                    if (this.sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprITR2SchFAB":
                    if (this.sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprITR2CoOwnerProp":
                    if (this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
                case "sprTenantDetails":
                    if (this.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, s, s1);
                    break;
            }
        }

    private void txtNetAgriIncome_TextChanged(object sender, global::System.EventArgs e)
    {
      this.txtGrossAgri.Text = Conversions.ToString(Conversion.Val(this.txtNetAgriIncome.Text) - Conversion.Val(this.txtExpenditureIncome.Text) - Conversion.Val(this.txtUnabsorbedAgriIncome.Text));
      if (Conversion.Val(this.txtGrossAgri.Text) >= 0.0)
        return;
      this.txtGrossAgri.Text = Conversions.ToString(0);
    }

    private void txtGrossAgri_TextChanged(object sender, global::System.EventArgs e)
    {
      this.txtAgriIncome.Text = this.txtGrossAgri.Text;
      this.txtDeductionChapVIA_TextChanged(null, null);
    }

    private void sprCGSetOffLOsses_Change(object sender, ChangeEventArgs e)
    {
      this.txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value)));
      this.txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value)));
      this.txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value)));
      this.txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value)));
      this.txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value)));
      this.txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value)));
      this.txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)));
      this.txtTotalCG.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)));
      if (this.chkEditGCSetoff.Checked)
        return;
      this.CGSetOff();
    }

    private void sprImmovableAsset_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprImmovableAsset;
    }

    private void sprAOPDetails_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprAOPDetails;
    }

    private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSchITR2FA2;
    }

    private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSchITR2FA4;
    }

    private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSchITR2FA3;
    }

    private void spr80GA_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.spr80GA;
    }

    private void spr80GB_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.spr80GB;
    }

    private void spr80GC_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.spr80GC;
    }

    private void spr80GD_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.spr80GD;
    }

    private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprAdvanceTax;
    }

    private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprAuditSec;
    }

    private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprBusinessActivity;
    }

    private void sprDeduct9_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprDeduct9;
    }

    private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprFinishedProduct;
    }

    private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprGoodsTraded;
    }

    private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprHouseProperty;
    }

    private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprIncChargebleIT3;
    }

    private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprITR2CoOwnerProp;
    }

    private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprITR2SchdTR;
    }

    private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprITR2SchFAB;
    }

    private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprITR2SchFAC;
    }

    private void txtPGFromBusiness_TextChanged(object sender, global::System.EventArgs e)
    {
      this.txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(this.txtPGFromBusiness.Text) + Conversion.Val(this.txtPFFromSpeculativeBusiness.Text) + Conversion.Val(this.txtPFFromSpecifiedBusiness.Text) + Conversion.Val(this.txtBP115BBF.Text));
    }

    private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprITR2SchFAD;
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

    private void sprMinorIncome_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprMinorIncome;
    }

    private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprOSOther;
    }

    private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprOSSI;
    }

    private void sprOSPTI_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprOSPTI;
    }

    private void sprOS2_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprOS2;
    }

    private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprRawmaterial;
    }

    private void sprSalary_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSalary;
    }

    private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSch10AA;
    }

    private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSchBA;
    }

    private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSchIFPartenerDetail;
    }

    private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSchITR2FAA;
    }

    private void sprSchUD_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSchUD;
    }

    private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprSTCG4;
    }
    }
}
