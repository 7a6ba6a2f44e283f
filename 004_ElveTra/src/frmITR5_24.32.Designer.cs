using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

        private void WriteErrorFile(int IntRowNum, string strText)
        {

            if (sprValidation_Sheet1.RowCount >= 50)
                sprValidation_Sheet1.RowCount += 1;

            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }


        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            for (int IntRowNum = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; IntRowNum <= loopTo; IntRowNum++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[IntRowNum, 4].Value));
        }

        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            for (int IntRowNum = 0, loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; IntRowNum <= loopTo; IntRowNum++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[IntRowNum, 4].Value));
        }

        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            for (int IntRowNum = 0, loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; IntRowNum <= loopTo; IntRowNum++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[IntRowNum, 4].Value));
        }

        private void sprErrorReport_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateCall(TabControl1, null, "SelectTab", new object[] { sprValidation_Sheet1.Cells[e.Row, 0].Tag }, null, null, new bool[] { true }, true);
                var argControl = new System.Windows.Forms.Control();
                argControl.Name = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag);
                argControl.Focus();
            }
        }
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void mnuPreview_Click(object sender, EventArgs e)
        {
            string strTotalID = default;

            if (TPITRMod1.activeSpread is null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            var strHeader = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 /n /n", ActiveControl.Tag), "/n"));
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprAuditSec":
                    {
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprManagingCompany":
                    {
                        if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprMemberInfo":
                    {
                        if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprHouseProperty":
                    {
                        if (Conversion.Val(txtHPTotal.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal: " + txtHPTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprSchUD":
                    {
                        if (Conversion.Val(txtUD1.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprDeduction":
                    {
                        if (Conversion.Val(txtTotalDeduction.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(txtSITAXTotal.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if (Conversion.Val(txtTotalTDS2.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS2.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (Conversion.Val(txtTotalTDS3.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS3.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if (Conversion.Val(txtTotalTCS.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprSch10AA":
                    {
                        if (Conversion.Val(txtTotal10AA.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtTotal10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprITR2SchdTR":
                    {
                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0d)
                        {
                            strTotalID = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }

                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strTotalID);
                        break;
                    }
            }
        }
    }
}
