using System;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private void mnuPrint_Click(object sender, System.EventArgs e)
        {
            var customHeader = default(string);

            if (TPITRMod1.activeSpread is null)
            {
                System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            string rHeader = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n", base.ActiveControl.Tag), "/n"));


            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprAuditSec":
                    {
                        if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }
                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprAuditDetails":
                    {
                        if (sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprOtherDetailB1":
                    {
                        if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprAmtAccumulatedDetail":
                    {
                        if (sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchKPartB":
                    {
                        if (sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchKPartC":
                    {
                        if (sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchKPartD":
                    {
                        if (sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchKPartE":
                    {
                        if (sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchLAuthorName":
                    {
                        if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchLNamePY":
                    {
                        if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchLContribution":
                    {
                        if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchLRelativesName":
                    {
                        if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprHouseProperty":
                    {
                        if ((Conversion.Val(txtHousePropIncome.Text) > 0d))
                        {
                            customHeader = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprOSOther":
                    {
                        if ((Conversion.Val(txtOtherGrossIncome.Text) > 0d))
                        {
                            customHeader = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if ((Conversion.Val(txtTotalSATax.Text) > 0d))
                        {
                            customHeader = "/fz\"9\"/fb1/rTotal:" + txtTotalSATax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprTDS16":
                    {
                        if ((Conversion.Val(txtTotalTDS16.Text) > 0d))
                        {
                            customHeader = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if ((Conversion.Val(txtTDS16A.Text) > 0d))
                        {
                            customHeader = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if ((Conversion.Val(txtSellerTDS.Text) > 0d))
                        {
                            customHeader = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if ((Conversion.Val(txtTotalTCS.Text) > 0d))
                        {
                            customHeader = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2SchdTR":
                    {
                        if ((Conversion.Val(txtTotTaxOnFSI.Text) > 0d))
                        {
                            customHeader = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }

                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, rHeader, Convert.ToString(customHeader));
                        }

                        break;
                    }
            }
        }

        private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argSheet = sprTenantDetails_Sheet1;
                argSheet.RowCount = argSheet.RowCount + 1;
            }
        }

        private void sprAdvanceTax_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprAmtAccumulatedDetail_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAmtAccumulatedDetail;
        }

        private void sprITRDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        private void sprAuditDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditDetails;
        }

        private void sprAuditSec_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprProjectOrInstDtls;
        }

        private void sprRegApprUnderITADtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRegApprUnderITADtls;
        }

        private void sprRegApprUnderOthITADtls_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRegApprUnderOthITADtls;
        }

        private void sprHouseProperty_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprHouseProperty;
        }

        private void sprITR2CoOwnerProp_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2CoOwnerProp;
        }

        private void sprITR2SchdFSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprITR2SchdTR_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }

        private void sprITR2SchFAB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }

        private void sprITR2SchFAC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }

        private void sprITR2SchFAD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }

        private void sprITR2SchFAE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }

        private void sprITR2SchFAG_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }

        private void sprOtherDetailB1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherDetailB1;
        }

        private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argSheet = sprSchBA_Sheet1;
                argSheet.RowCount = argSheet.RowCount + 1;
            }
        }

        private void sprSchBA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void sprSchITR2FAA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        private void sprSchKPartB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchKPartB;
        }

        private void sprSchKPartC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchKPartC;
        }

        private void sprSchKPartD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchKPartD;
        }

        private void sprSchKPartE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchKPartE;
        }

        private void sprSchLAuthorName_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchLAuthorName;
        }

        private void sprSchLContribution_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchLContribution;
        }

        private void sprSchLNamePY_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchLNamePY;
        }

        private void sprSchLRelativesName_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchLRelativesName;
        }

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

        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (e.Column > 0)
                HPCalculation((short)e.Column);
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
            {
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
            }
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
        }

        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                FarPoint.Win.Spread.Cell obj = sprValidation_Sheet1.Cells[e.Row, 0];
                object[] args = new object[] { obj.Tag };
                bool[] copyBack = new bool[] { true };
                NewLateBinding.LateCall(ITRTab, null, "SelectTab", args, null, null, copyBack, true);
                if (copyBack[0])
                {
                    obj.Tag = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(args[0]));
                }
                this.Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true).FirstOrDefault().Focus();
            }
        }

        private void txtTDS16A_TextChanged(object sender, System.EventArgs e)
        {
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
        }

        private void txtSellerTDS_TextChanged(object sender, System.EventArgs e)
        {
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
        }

        private void txtTotalTCS_TextChanged(object sender, System.EventArgs e)
        {
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void txtTotalTaxesPaid_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text))
            {
                txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text));
                txtRefund.Text = "0";
            }
            else
            {
                txtRefund.Text = Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text));
                txtTaxPayable.Text = "0";
            }
        }

        private void txtTaxPayable_TextChanged(object sender, System.EventArgs e)
        {
            txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
        }
    }
}
