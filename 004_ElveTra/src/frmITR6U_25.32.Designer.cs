using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        private void sprBusiness_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprBusiness_Sheet1.RowCount += 1;
            }
        }

        private void sprKeyPersons_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprKeyPersons_Sheet1.RowCount += 1;
            }
        }

        private void sprShareHolder_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprShareHolder_Sheet1.RowCount += 1;
            }
        }

        private void sprBalanceSheet_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage24.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprBalanceSheet_Sheet1.Cells[e.Row, 3].Tag);
            ITRDetailsSheet();
        }

        private void btnBSDetails_Click(object sender, System.EventArgs e)
        {
            double sum = 0;
            sprBalanceSheet_Sheet1.Cells[14, 5].Value = sum;
        }

        private void sprPLAccount_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage25.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }



        private void cboHoldingStatus_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            FillHoldingStatus_NatureOfCompany();
        }


        private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprGoodsTraded_Sheet1.RowCount += 1;
            }
        }

        private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprRawmaterial_Sheet1.RowCount += 1;
            }
        }

        private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprFinishedProduct_Sheet1.RowCount += 1;
            }
        }

        private void BPSetOff(double NetProfitLoss)
        {

            double Proftssp = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
            double Profitsbp = Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value);
            if (NetProfitLoss <= 0)
            {
                sprBPSetOff_Sheet1.Cells[0, 3].Value = 0 - Conversion.Val(NetProfitLoss);
                double ProfitLoss = 0 - Conversion.Val(NetProfitLoss);
                sprBPSetOff_Sheet1.Cells[3, 3].Value = ProfitLoss;
                if (Proftssp > 0)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(Proftssp);
                    if (ProfitLoss >= Proftssp)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = Proftssp;
                        ProfitLoss = ProfitLoss - Proftssp;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = ProfitLoss;
                        ProfitLoss = 0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }
                if (Profitsbp > 0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(Profitsbp);
                    if (ProfitLoss > 0)
                    {
                        if (ProfitLoss >= Profitsbp)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = Profitsbp;
                            ProfitLoss = ProfitLoss - Profitsbp;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = ProfitLoss;
                            ProfitLoss = 0;
                        }
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                }
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[107, 5].Value));
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0)
                {
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                }
                else
                {
                    txtPFFromSpeculativeBusiness.Text = Conversions.ToString(0);
                }
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0)
                {
                    txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);
                }
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[7, 4].Value) > 0)
                    txtRawdiambusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[7, 4].Value);

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[9, 3].Value) > 0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[9, 3].Value));
                }
            }
            else
            {
                sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString("");
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[107, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[113, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[120, 5].Value));
                sprBPSetOff_Sheet1.Cells[4, 2].Text = txtPFFromSpeculativeBusiness.Text;
                sprBPSetOff_Sheet1.Cells[5, 2].Text = txtPFFromSpecifiedBusiness.Text;
                if (Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) > 0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value);
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(0);
                }
                else
                {
                    sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(-Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value));
                }
            }
            txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value))), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value))));
            if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = 0;
            }
            if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
            }
        }

        private void txtTotalHousePropIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtRentEarlierYear.Text));
        }


        private void cmdDetailsOfCoOwner_Click(object sender, System.EventArgs e)
        {
            if (grpITR2CoOwnProperty.Visible == false)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.BringToFront();
            }
            else
            {
                grpITR2CoOwnProperty.Visible = false;
            }
        }

        private void sprSchBP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage8.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            if (e.Row == 6)
            {
                ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[6, 4].Tag);
            }
            else
            {
                ITRDetailsTag = Conversions.ToString(sprSchBP_Sheet1.Cells[e.Row, 3].Tag);
            }
            ITRDetailsSheet();
        }
    }
}
