using System;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private void sprAmtAccumulatedDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAccumulate2.Text = Conversion.Val(0).ToString();
            txtAccumulate4.Text =  Conversion.Val(0).ToString();
            txtAccumulate5.Text =  Conversion.Val(0).ToString();
            txtAccumulate6.Text =  Conversion.Val(0).ToString();
            txtAccumulate7.Text =  Conversion.Val(0).ToString();
            txtAccumulate8.Text =  Conversion.Val(0).ToString();
            txtAccumulate9.Text =  Conversion.Val(0).ToString();
            txtAccumulate10.Text =  Conversion.Val(0).ToString();
            txtAccumulate11.Text =  Conversion.Val(0).ToString();
            txtAccumulate12.Text =  Conversion.Val(0).ToString();
            txtAccumulate13.Text = (Conversion.Val(0)).ToString();
            txtAccumulate14.Text =  Conversion.Val(0).ToString();
            txtAccumulate15.Text =  Conversion.Val(0).ToString();
            int lngRow = (int)Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount - 1);
            int lngRowCntr = 0;
            for (lngRowCntr = 0; lngRowCntr <= lngRow; lngRowCntr = checked((int)(unchecked(lngRowCntr + 1L))))
            {
                this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 4].Value = (Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 1].Value) - Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 3].Value));
                this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 6].Value = (Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 4].Value) - Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 5].Value));
                this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 10].Value = (Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 6].Value) - Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 7].Value) - Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 8].Value) - Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 9].Value));
                if (this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 0].Text == "2016-17")
                {
                    this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 14].Value = (Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 6].Value) - Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 7].Value));
                }
                else
                {
                    if (this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 0].Text != "2017-18")
                    {
                        this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 14].Value = (Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 8].Value) + Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 9].Value) + Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 12].Value) + Microsoft.VisualBasic.Conversion.Val(this.sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 13].Value));
                    }
                }
                // Accumulate 
                txtAccumulate2.Text = (Conversion.Val(txtAccumulate2.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 1].Value)).ToString();
                txtAccumulate4.Text = (Conversion.Val(txtAccumulate4.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 3].Value)).ToString();
                txtAccumulate5.Text = (Conversion.Val(txtAccumulate5.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 4].Value)).ToString();
                txtAccumulate6.Text = (Conversion.Val(txtAccumulate6.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 5].Value)).ToString();
                txtAccumulate7.Text = (Conversion.Val(txtAccumulate7.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 6].Value)).ToString();
                txtAccumulate8.Text = (Conversion.Val(txtAccumulate8.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 7].Value)).ToString();
                txtAccumulate9.Text = (Conversion.Val(txtAccumulate9.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 8].Value)).ToString();
                txtAccumulate10.Text = (Conversion.Val(txtAccumulate10.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 9].Value)).ToString();
                txtAccumulate11.Text = (Conversion.Val(txtAccumulate11.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 10].Value)).ToString();
                txtAccumulate12.Text = (Conversion.Val(txtAccumulate12.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 11].Value)).ToString();
                txtAccumulate13.Text = (Conversion.Val(txtAccumulate13.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 12].Value)).ToString();
                txtAccumulate14.Text = (Conversion.Val(txtAccumulate14.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 13].Value)).ToString();
                txtAccumulate15.Text = (Conversion.Val(txtAccumulate15.Text) + Conversion.Val(sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 14].Value)).ToString();
                if (TPITRMod1.strFY == sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 0].Text)
                {
                    txtAmtAccumulated112.Text = (Conversion.Val( sprAmtAccumulatedDetail_Sheet1.Cells[lngRowCntr, 1].Value)).ToString();
                }
            }
        }
        private void sprSchKPartC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchKPartC.Text = Conversion.Val(0).ToString();
            txtSchKPartC1.Text = Conversion.Val(0).ToString();
            txtSchKPartC2.Text = Conversion.Val(0).ToString();
            int lngRow = (int)Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(sprSchKPartC_Sheet1.NonEmptyRowCount - 1);
            int lngRowCntr = 0;
            for (lngRowCntr = 0; lngRowCntr <= lngRow; lngRowCntr = checked(lngRowCntr + 1))
            {
                txtSchKPartC.Text = (Conversion.Val(txtSchKPartC.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[lngRowCntr, 2].Value)).ToString();
                txtSchKPartC1.Text = (Conversion.Val(txtSchKPartC1.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[lngRowCntr, 4].Value)).ToString();
                txtSchKPartC2.Text = (Conversion.Val(txtSchKPartC2.Text) + Conversion.Val(sprSchKPartC_Sheet1.Cells[lngRowCntr, 5].Value)).ToString();
            }
        }
        private void sprSchKPartD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchKPartD1.Text = Conversion.Val( 0).ToString();
            txtSchKPartD2.Text = Conversion.Val(0).ToString();
            int lngRow = (int)Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(sprSchKPartD_Sheet1.NonEmptyRowCount - 1);
            int lngRowCntr = 0;
            for (lngRowCntr = 0; lngRowCntr <= lngRow; lngRowCntr = checked(lngRowCntr + 1))
            {
                txtSchKPartD1.Text = (Conversion.Val( txtSchKPartD1.Text) + Conversion.Val(sprSchKPartD_Sheet1.Cells[lngRowCntr, 3].Value)).ToString();
                txtSchKPartD2.Text = (Conversion.Val( txtSchKPartD2.Text) + Conversion.Val(sprSchKPartD_Sheet1.Cells[lngRowCntr, 4].Value)).ToString();
            }
        }
        private void sprSchKPartE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchKPartE.Text = Conversion.Val(0).ToString();
            txtSchKPartE1.Text = Conversion.Val(0).ToString();
            txtSchKPartE2.Text = Conversion.Val(0).ToString();
            txtSchKPartE3.Text = Conversion.Val(0).ToString();
            int lngRow = (int)Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(sprSchKPartE_Sheet1.NonEmptyRowCount - 1);
            int lngRowCntr = 0;
            for (lngRowCntr = 0; lngRowCntr <= lngRow; lngRowCntr = checked(lngRowCntr + 1))
            {
                txtSchKPartE.Text = (Conversion.Val( txtSchKPartE.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[lngRowCntr, 1].Value)).ToString();
                txtSchKPartE1.Text = (Conversion.Val( txtSchKPartE1.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[lngRowCntr, 2].Value)).ToString();
                txtSchKPartE2.Text = (Conversion.Val( txtSchKPartE2.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[lngRowCntr, 3].Value)).ToString();
                txtSchKPartE3.Text = (Conversion.Val( txtSchKPartE3.Text) + Conversion.Val(sprSchKPartE_Sheet1.Cells[lngRowCntr, 4].Value)).ToString();
            }
        }
        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHousePropIncome.Text = (Conversion.Val( txtTotalHousePropIncome.Text) + Conversion.Val(txtArrearRent25B.Text)).ToString();
        }
    }
}
