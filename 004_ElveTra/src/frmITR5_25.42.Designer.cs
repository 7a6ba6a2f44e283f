using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {

        private void sprEIagri_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprEIagri_Sheet1.RowCount += 1;
        }

        private void sprCGDeduction54GAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprCGDeduction54GA_Sheet1.RowCount += 1;
        }

        private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strText = "";
            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-") == true)
            {
                strText = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strText, "-")[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strText, "-")[1]);
            }
        }

        private void sprDeduct9_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            short row;
            row = 0;
            while (row <= sprDeduct9_Sheet1.NonEmptyRowCount - 1)
            {
                sprDeduct9_Sheet1.Cells[row, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDeduct9_Sheet1.Cells[row, 5].Value) < Conversion.Val(sprDeduct9_Sheet1.Cells[row, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[row, 5].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[row, 8].Value)));

                if (Operators.CompareString(sprDeduct9_Sheet1.Cells[row, 6].Text, "Yes", false) == 0)
                {
                    txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[row, 0].Value));
                }
                else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprDeduct9_Sheet1.Cells[row, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprDeduct9_Sheet1.Cells[row, 9].Value, 0, false))))
                {
                    txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprDeduct9_Sheet1.Cells[row, 0].Value));
                }

                row = (short)unchecked(row + 1);
            }
        }

        private void sprSTCG4_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalSTCGDTAA.Text = Conversions.ToString(0);
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            short row;
            row = 0;
            while (row <= sprSTCG4_Sheet1.NonEmptyRowCount - 1)
            {
                txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[row, 0].Value));
                if (Operators.CompareString(sprSTCG4_Sheet1.Cells[row, 6].Text, "Yes", false) == 0)
                {
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[row, 0].Value));
                }
                else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprSTCG4_Sheet1.Cells[row, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[row, 9].Value, 0, false))))
                {
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[row, 0].Value));
                }

                row = (short)unchecked(row + 1);
            }
        }

        private void txtTotal10AA_TextChanged(object sender, EventArgs e)
        {
            txtDeduction10A.Text = txtTotal10AA.Text;
        }
    }
}
