using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    /// <summary>
    /// Represents the frmITR6_26 form for ITR (Income Tax Return) filing.
    /// </summary>
    public partial class frmITR6_26 : Form
    {
        private string ITRDetailsTag;
        #region Properties

        internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1 { get; set; }

        internal virtual GroupBox grpITR2CoOwnProperty { get; set; }
        #endregion

        #region Key Person Share Holder Advance
        private void sprKeyPersons_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView obj = sprKeyPersons_Sheet1;
                FarPoint.Win.Spread.SheetView obj1 = obj;
                obj.RowCount = checked(obj1.RowCount + 1);
            }
        }

        private void sprShareHolder_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView obj = sprShareHolder_Sheet1;
                FarPoint.Win.Spread.SheetView obj1 = obj;
                obj.RowCount = checked(obj1.RowCount + 1);
            }
        }
        #endregion

        #region spread Button Click
        private void sprBalanceSheet_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage24.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprBalanceSheet_Sheet1.Cells[e.Row, 3].Tag);
            ITRDetailsSheet();
        }

        private void btnBSDetails_Click(object sender, EventArgs e)
        {
            double amt = 0;
            sprBalanceSheet_Sheet1.Cells[14, 5].Value = amt;
        }

        private void sprPLAccount_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage25.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        private void cboHoldingStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            FillHoldingStatus_NatureOfCompany();
        }
        #endregion
        #region Trading Sheet Advance
        private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView obj = sprGoodsTraded_Sheet1;
                sprGoodsTraded_Sheet1.RowCount = checked(obj.RowCount + 1);
            }
        }

        private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView obj = sprRawmaterial_Sheet1;
                sprRawmaterial_Sheet1.RowCount = checked(obj.RowCount + 1);
            }
        }

        private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView obj = sprFinishedProduct_Sheet1;
                sprFinishedProduct_Sheet1.RowCount = checked(obj.RowCount + 1);
            }
        }
        #endregion

        #region Procedures
        private void BPSetOff(double NetProfitLoss)
        {
            double DepreciationAmt, Interest23;
            DepreciationAmt = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
            Interest23 = Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value);
            if (NetProfitLoss <= 0)
            {
                sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss);
                double lossAfterSetoff = Conversion.Val(-Conversion.Val(NetProfitLoss));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = lossAfterSetoff;
                if (DepreciationAmt > 0)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(DepreciationAmt);
                    if (lossAfterSetoff >= DepreciationAmt)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = DepreciationAmt;
                        lossAfterSetoff = lossAfterSetoff - DepreciationAmt;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = lossAfterSetoff;
                        lossAfterSetoff = 0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }

                if (Interest23 > 0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(Interest23);
                    if (lossAfterSetoff > 0)
                    {
                        if (lossAfterSetoff >= Interest23)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = Interest23;
                            lossAfterSetoff = lossAfterSetoff - Interest23;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = lossAfterSetoff;
                            lossAfterSetoff = 0;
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
                {
                    txtRawdiambusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[7, 4].Value);
                }
                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[9, 3].Value) > 0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[9, 3].Value));
                }
            }
            else
            {
                sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
                txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[107, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[113, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[120, 5].Value));

                sprBPSetOff_Sheet1.Cells[4, 2].Text = txtPFFromSpeculativeBusiness.Text;
                sprBPSetOff_Sheet1.Cells[5, 2].Text = txtPFFromSpecifiedBusiness.Text;

                //----- Common Setoff Sheet ------//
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

            txtNetTotalFromBP.Text = Conversions.ToString(((Conversion.Val(sprSchBP_Sheet1.Cells[107, 5].Value)) + Conversions.ToDouble(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value)))) + Conversions.ToDouble(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value))));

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

        #endregion
        #region Text Change Events
        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtRentEarlierYear.Text));
        }
        #endregion

        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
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
