namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    /// <summary>
    /// frmITR4_26
    /// </summary>
    public partial class frmITR4_26 : System.Windows.Forms.Form
    {
        private void sprTDSOnSalary_EditChange(object sender, EditorNotifyEventArgs e)
        {
            txtTotTaxDeductedFrmSal.Text = Conversions.ToString(0);
            {
                var loopTo = (short)(sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);
                for (var cntr = 0; cntr <= loopTo; cntr++)
                    txtTotTaxDeductedFrmSal.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(sprTDSOnSalary_Sheet1.Cells[cntr, 3].Value));
            }
        }

        private void sprTDSOnOthThanSal_EditChange(object sender, EditorNotifyEventArgs e)
        {
            sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 7].Value = Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 2].Value) + Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 3].Value) - Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[e.Row, 4].Value);
        }

        private void sprTCS_EditChange(object sender, EditorNotifyEventArgs e)
        {
            txtTCSTotAmtClaimed.Text = Conversions.ToString(0);
            {
                var loopTo = (short)(sprTCS_Sheet1.NonEmptyRowCount - 1);
                for (var cntr = 0; cntr <= loopTo; cntr++)
                    txtTCSTotAmtClaimed.Text = Conversions.ToString(Conversion.Val(txtTCSTotAmtClaimed.Text) + Conversion.Val(sprTCS_Sheet1.Cells[cntr, 4].Value));
            }
        }

        private void spr80GB_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            for (int cntr = 0, loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1; cntr <= loopTo; cntr++)
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[cntr, 7].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[cntr, 8].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[cntr, 9].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[cntr, 10].Value));
            }
        }

        private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 8].Value);
        }

        private void spr80GC_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            for (int cntr = 0, loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1; cntr <= loopTo; cntr++)
            {
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[cntr, 7].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[cntr, 8].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[cntr, 9].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[cntr, 10].Value));
            }
        }

        private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 8].Value);
        }

        private void spr80GD_Change(object sender, ChangeEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            for (int cntr = 0, loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1; cntr <= loopTo; cntr++)
            {
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[cntr, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[cntr, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[cntr, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[cntr, 10].Value));
            }
        }

        private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex > 0)
            {
                TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
            }
        }

        private void sprNatureOfBusiness_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprNatureOfBusiness_Sheet1.RowCount += 1;
            }
        }

        private void sprNatureOfBusiness_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            var currText = sprNatureOfBusiness_Sheet1.Cells[e.Row, 0].Text;
            if (currText.Contains("|"))
            {
                sprNatureOfBusiness_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(currText, "|")[2]);
                sprNatureOfBusiness_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(currText, "|")[1]);
            }
        }
    }
}
