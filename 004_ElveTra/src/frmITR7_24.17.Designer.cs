using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24
    {
        private void sprSchBP_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {

            sprSchBP_Sheet1.Cells[10, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[7, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[8, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[9, 4].Value);
            sprSchBP_Sheet1.Cells[11, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[10, 4].Value);
            sprSchBP_Sheet1.Cells[13, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[12, 4].Value);
            sprSchBP_Sheet1.Cells[14, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[11, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 4].Value);
            sprSchBP_Sheet1.Cells[19, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[17, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 4].Value);
            sprSchBP_Sheet1.Cells[20, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[14, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[19, 4].Value);
            sprSchBP_Sheet1.Cells[32, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[21, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[26, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[27, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[28, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[29, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[31, 4].Value);
            sprSchBP_Sheet1.Cells[41, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[33, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 4].Value);
            sprSchBP_Sheet1.Cells[42, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[20, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[32, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[41, 4].Value);
            sprSchBP_Sheet1.Cells[47, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[44, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[45, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[46, 4].Value);
            sprSchBP_Sheet1.Cells[48, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[42, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[47, 4].Value);
            sprSchBP_Sheet1.Cells[49, 4].Value = sprSchBP_Sheet1.Cells[48, 4].Value;
            sprSchBP_Sheet1.Cells[54, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[51, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[53, 4].Value);
            sprSchBP_Sheet1.Cells[59, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[56, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[58, 4].Value);
            sprSchBP_Sheet1.Cells[61, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[59, 4].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[60, 4].Value);
            sprSchBP_Sheet1.Cells[63, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 4].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 4].Value);
            if (Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value) < 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = -Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
                sprBPSetOff_Sheet1.Cells[3, 3].Value = -Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 3].Value = 0;
                sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 4].Value);
                sprBPSetOff_Sheet1.Cells[3, 3].Value = 0;
            }

            if (Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value) > 0)
            {
                if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0 | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0 | ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
                {
                    txtt2ProfBusGain.Text = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
                }
                else if (cbo22provisionFlag.Text == "Yes")
                {
                    txtPartB37ii.Text = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
                }
                else
                {
                    txtProfitGains.Text = Conversion.Val(sprSchBP_Sheet1.Cells[63, 4].Value).ToString();
                }

            }
            sprCurrYearSetoff_Change(null, null);


        }
        private void txtFOtherThanCorpusFund_TextChanged(object sender, EventArgs e)
        {
            txtForeignContriFund.Text = (Conversion.Val(txtFCorpusFundDonation.Text) + Conversion.Val(txtFOtherThanCorpusFund.Text)).ToString();
        }
        private void txtVoluntaryContriFund_TextChanged(object sender, EventArgs e)
        {
            txtTotalContriFund.Text = (Conversion.Val(txtVoluntaryContriFund.Text) + Conversion.Val(txtForeignContriFund.Text)).ToString();
        }
        private void txtAnonymousAggregateInc_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationRcvd.Text) > 0)
            {
                txtDonationChargable.Text = (Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationRcvd.Text)).ToString();
            }
            else
            {
                txtDonationChargable.Text = (0).ToString();
            }
            txtDonationOther.Text = (Conversion.Val(txtAnonymousAggregateInc.Text) + Conversion.Val(txtDonationChargable.Text)).ToString();
        }
        private void txtDonationRcvd_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationRcvd.Text) > 0)
            {
                txtDonationChargable.Text = (Conversion.Val(txtAnonymousAggregateInc.Text) - Conversion.Val(txtDonationRcvd.Text)).ToString();
            }
            else
            {
                txtDonationChargable.Text = (0).ToString();
            }
            txtDonationOther.Text = (Conversion.Val(txtAnonymousAggregateInc.Text) + Conversion.Val(txtDonationChargable.Text)).ToString();
        }
        private void sprCGSetOffLOsses_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (Conversion.Val(txtExmpIncomeUS1021.Text) > 0 | Conversion.Val(txtExmptIncomeUS1023C.Text) > 0)
            {
                txtT2STCG15Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value).ToString();
                txtT2STCG30Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value).ToString();
                txtT2STCGApp.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value).ToString();
                txtT2LTCG10Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value).ToString();
                txtT2LTCG20Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value).ToString();
            }
            else if (cbo22provisionFlag.Text == "Yes")
            {
                txtT3STCG15Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value).ToString();
                txtT3STCG30Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value).ToString();
                txtT3STCGApp.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value).ToString();
                txtT3LTCG10Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value).ToString();
                txtT3LTCG20Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value).ToString();
            }
            else
            {
                txtTISTCG15Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value).ToString();
                txtTISTCG30Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value).ToString();
                txtTISTCGApp.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value).ToString();
                txtTILTCG10Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value).ToString();
                txtTILTCG20Per.Text = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value).ToString();
            }
            sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
            txtTotalCG.Text = (Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)).ToString();

            // PartB Type IB

            Applicability_PartBTIB1();




        }
        private void sprAdvanceTax_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalSATax.Text = (0).ToString();
            int j;
            int loopTo;
            loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo; j++)
                txtTotalSATax.Text = (Conversion.Val(txtTotalSATax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[j, 4].Value)).ToString();
        }
        private void sprTCS_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTCS.Text = "";
            int j;
            int loopTo;
            loopTo = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo; j++)
                txtTotalTCS.Text = (Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[j, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[j, 8].Value)).ToString();
        }
        private void sprTDS16A_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS16A.Text = "";
            int j;
            int loopTo;
            loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo; j++)
                txtTDS16A.Text = (Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[j, 9].Value)).ToString();
        }


        private void sprTDS26QB_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSellerTDS.Text = (0).ToString();
            int j;
            int loopTo;
            loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
            for (j = 0; j <= loopTo; j++)
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[j, 10].Value));
        }

        private void sprTDS26QB_EditChange(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprTDS26QB_Sheet1.Cells[e.Row, 0].Text == "O - Other PAN")
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
        }
    }
}
