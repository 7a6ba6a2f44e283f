using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        private void sprESOP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage13.Controls.Add((Control)grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprESOP_Sheet1.Columns[5].Tag);
            ITRDetailsSheet();
        }

        private void sprESOP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTaxAttributedAmt.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = sprESOP_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                sprESOP_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(sprESOP_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprESOP_Sheet1.Cells[i, 6].Value));
                if (Conversion.Val(sprESOP_Sheet1.Cells[i, 7].Value) < 0d)
                    sprESOP_Sheet1.Cells[i, 7].Value = 0;
                txtTotalTaxAttributedAmt.Text = Conversions.ToString(Conversion.Val(txtTotalTaxAttributedAmt.Text) + Conversion.Val(sprESOP_Sheet1.Cells[i, 7].Value));
            }
        }

        private void spr80GD_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                spr80GD_Sheet1.Cells[i, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value);
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }

        private void spr80GC_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                spr80GC_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value);
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
            }
        }

        private void spr80GB_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                spr80GB_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value);
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
            }
        }

        private void spr80GA_Sheet1_CellChanged(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                spr80GA_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value);
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
            }
        }
    }
}
