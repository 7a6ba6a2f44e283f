using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void sprCG112A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSaleValue112A.Text = "";
            txtCostAcqWithoutIndx112A.Text = "";
            txtAcquisitionCost112A.Text = "";
            txtLTCGBeforelowerB1B2112A.Text = "";
            txtFairMktValueCapAst112A.Text = "";
            txtFMV112A.Text = "";
            txtExpExclCnctTransfer112A.Text = "";
            txtDeductions112A.Text = "";
            txtBalance112A.Text = "";
            short i;
            var loopTo = Convert.ToInt16(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 6].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 7].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 8].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 9].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 10].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 11].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 12].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 13].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 14].Value));
            }

            txtSaleValue112A.Text = Math.Round(Conversion.Val(txtSaleValue112A.Text)).ToString();
            txtCostAcqWithoutIndx112A.Text = Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)).ToString();
            txtAcquisitionCost112A.Text = Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)).ToString();
            txtLTCGBeforelowerB1B2112A.Text = Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)).ToString();
            txtFMV112A.Text = Math.Round(Conversion.Val(txtFMV112A.Text)).ToString();
            txtFairMktValueCapAst112A.Text = Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)).ToString();
            txtExpExclCnctTransfer112A.Text = Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)).ToString();
            txtDeductions112A.Text = Math.Round(Conversion.Val(txtDeductions112A.Text)).ToString();
            txtBalance112A.Text = Math.Round(Conversion.Val(txtBalance112A.Text)).ToString();
            sprLTCG_Sheet1.Cells[32, 4].Value = Conversion.Val(txtBalance112A.Text);
            if (blnLoadFormITR == false)
            {
                sprLTCG_Change(null, null);
            }
        }

        private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital112A(Convert.ToInt16(e.Row));
        }

        private void sprCG115AD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSaleValue115AD.Text = "";
            txtCostAcqWithoutIndx115AD.Text = "";
            txtAcquisitionCost115AD.Text = "";
            txtLTCGBeforelowerB1B2115AD.Text = "";
            txtFairMktValueCapAst115AD.Text = "";
            txtFMV115AD.Text = "";
            txtExpExclCnctTransfer115AD.Text = "";
            txtDeductions115AD.Text = "";
            txtBalance115AD.Text = "";
            short i;
            var loopTo = Convert.ToInt16(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 6].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 7].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 8].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 9].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 10].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 11].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 12].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 13].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 14].Value));
            }

            txtSaleValue115AD.Text = Math.Round(Conversion.Val(txtSaleValue115AD.Text)).ToString();
            txtCostAcqWithoutIndx115AD.Text = Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)).ToString();
            txtAcquisitionCost115AD.Text = Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)).ToString();
            txtLTCGBeforelowerB1B2115AD.Text = Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)).ToString();
            txtFMV115AD.Text = Math.Round(Conversion.Val(txtFMV115AD.Text)).ToString();
            txtFairMktValueCapAst115AD.Text = Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)).ToString();
            txtExpExclCnctTransfer115AD.Text = Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)).ToString();
            txtDeductions115AD.Text = Math.Round(Conversion.Val(txtDeductions115AD.Text)).ToString();
            txtBalance115AD.Text = Math.Round(Conversion.Val(txtBalance115AD.Text)).ToString();
            sprLTCG_Sheet1.Cells[65, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            if (blnLoadFormITR == false)
            {
                sprLTCG_Change(null, null);
            }
        }

        private void Cal_Capital115AD(short intRow)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                var SaleValue = Convert.ToDecimal(sprCG115AD_Sheet1.Cells[intRow, 4].Value);
                var SalePercent = Convert.ToDecimal(sprCG115AD_Sheet1.Cells[intRow, 5].Value);
                sprCG115AD_Sheet1.Cells[intRow, 6].Value = Math.Round(decimal.Multiply(SaleValue, SalePercent), 0, MidpointRounding.AwayFromZero);
            }
            else
            {
                sprCG115AD_Sheet1.Cells[intRow, 6].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { sprCG115AD_Sheet1.Cells[intRow, 6].Value, 0, MidpointRounding.AwayFromZero }, null, null, null);
            }

            sprCG115AD_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value), 0, MidpointRounding.AwayFromZero);
            sprCG115AD_Sheet1.Cells[intRow, 9].Value = Math.Round(Conversion.Val(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value))), 0, MidpointRounding.AwayFromZero);
            sprCG115AD_Sheet1.Cells[intRow, 7].Value = Math.Round(Conversion.Val(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value))), 0, MidpointRounding.AwayFromZero);
            sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value), 0, MidpointRounding.AwayFromZero);
            sprCG115AD_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value), 0, MidpointRounding.AwayFromZero);
        }

        private void Cal_Capital112A(short intRow)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                var SaleValue = Convert.ToDecimal(sprCG112A_Sheet1.Cells[intRow, 4].Value);
                var SalePercent = Convert.ToDecimal(sprCG112A_Sheet1.Cells[intRow, 5].Value);
                sprCG112A_Sheet1.Cells[intRow, 6].Value = Math.Round(decimal.Multiply(SaleValue, SalePercent), 0, MidpointRounding.AwayFromZero);
            }
            else
            {
                sprCG112A_Sheet1.Cells[intRow, 6].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { sprCG112A_Sheet1.Cells[intRow, 6].Value, 0, MidpointRounding.AwayFromZero }, null, null, null);
            }

            sprCG112A_Sheet1.Cells[intRow, 11].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value), 0, MidpointRounding.AwayFromZero);
            sprCG112A_Sheet1.Cells[intRow, 9].Value = Math.Round(Conversion.Val(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value))), 0, MidpointRounding.AwayFromZero);
            sprCG112A_Sheet1.Cells[intRow, 7].Value = Math.Round(Conversion.Val(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value))), 0, MidpointRounding.AwayFromZero);
            sprCG112A_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value), 0, MidpointRounding.AwayFromZero);
            sprCG112A_Sheet1.Cells[intRow, 14].Value = Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 13].Value), 0, MidpointRounding.AwayFromZero);
        }

        private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital115AD(Convert.ToInt16(e.Row));
        }

        private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = sprCG115AD_Sheet1;
                sheet.RowCount = sheet.RowCount + 1;
            }
        }
    }
}
