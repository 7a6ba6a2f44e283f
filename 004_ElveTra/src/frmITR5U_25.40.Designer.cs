#pragma warning disable 1591

using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                sprValidation_Sheet1.RowCount += 1;
            }
            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;

        }
        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            for (int J = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; J <= loopTo; J++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[J, 4].Value));

        }

        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";
            for (int J = 0, loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; J <= loopTo; J++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[J, 4].Value));

        }

        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            for (int J = 0, loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; J <= loopTo; J++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[J, 4].Value));

        }

        private void sprErrorReport_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                object argControl = e.Row;
                object argControl1 = TabControl1;
                object tmpObject = sprValidation_Sheet1.Cells[(int)argControl, 0].Tag;
                bool[] CopyBack = new bool[] { true };
                NewLateBinding.LateCall(argControl1, null, "SelectTab", new object[] { tmpObject }, null, null, CopyBack, true);
                if (CopyBack[0])
                    sprValidation_Sheet1.Cells[(int)argControl, 0].Tag = RuntimeHelpers.GetObjectValue(tmpObject);
                var obj = new Control() { Name = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag) };
                obj.Focus();

            }
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);

        }

        private void mnuPreview_Click(object sender, EventArgs e)
        {
            string strHeader;
            string strFooter = null;
            if (TPITRMod1.activeSpread is null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }
            strHeader = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 /n /n" + this.ActiveControl.Tag + "/n";
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprAuditSec":
                    {
                        if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
                case "sprManagingCompany":
                    {
                        if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprMemberInfo":
                    {
                        if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprBusinessActivity":
                    {
                        if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprGoodsTraded":
                    {
                        if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprFinishedProduct":
                    {
                        if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprRawmaterial":
                    {
                        if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprHouseProperty":
                    {
                        if (Conversion.Val(txtHPTotal.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal: " + txtHPTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprSchUD":
                    {
                        if (Conversion.Val(txtUD1.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtUD1.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprDeduction":
                    {
                        if (Conversion.Val(txtTotalDeduction.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtTotalDeduction.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        if (Conversion.Val(txtSITAXTotal.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtSITAXTotal.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprAdvanceTax":
                    {
                        if (Conversion.Val(txtTotalAdvanceTax.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtTotalAdvanceTax.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprTDS16A":
                    {
                        if (Conversion.Val(txtTotalTDS2.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtTotalTDS2.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprTDS26QB":
                    {
                        if (Conversion.Val(txtTotalTDS3.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtTotalTDS3.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprTCS":
                    {
                        if (Conversion.Val(txtTotalTCS.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtTotalTCS.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprSch10AA":
                    {
                        if (Conversion.Val(txtTotal10AA.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtTotal10AA.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchdTR":
                    {
                        if (Conversion.Val(txtTotTaxOnFSI.Text) > 0)
                        {
                            strFooter = @"/fz""9""/fb1/rTotal:" + txtTotTaxOnFSI.Text;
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

                case "sprITR2SchdFSI":
                    {
                        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAC":
                    {
                        if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAD":
                    {
                        if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAE":
                    {
                        if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAF":
                    {
                        if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAG":
                    {
                        if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprSchITR2FAA":
                    {
                        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprITR2SchFAB":
                    {
                        if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprITR2CoOwnerProp":
                    {
                        if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }

                case "sprTenantDetails":
                    {
                        if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strFooter);
                        }

                        break;
                    }
            }
        }
    }
}
