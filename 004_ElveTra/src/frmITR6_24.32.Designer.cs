using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Resources;
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using ElveTra;
using Syncfusion.Pdf;
using FarPoint.Win.Spread.CellType;
using FarPoint.CalcEngine;
namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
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
            double TempAmt = default;

            sprBalanceSheet_Sheet1.Cells[14, 5].Value = TempAmt;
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

        private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    FarPoint.Win.Spread.SheetView withBlock = sprGoodsTraded_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                }
            }
        }

        private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    FarPoint.Win.Spread.SheetView withBlock = sprRawmaterial_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                }
            }
        }

        private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    FarPoint.Win.Spread.SheetView withBlock = sprFinishedProduct_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                }
            }
        }

        private void BPSetOff(double NetProfitLoss)
        {
            double PLPrevTotal = Conversion.Val(sprSchBP_Sheet1.Cells[113, 5].Value);
            double SpecifiedPrevTotal = Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value);
            if (NetProfitLoss <= 0)
            {
                sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss);
                double BLADC = Conversion.Val(-Conversion.Val(NetProfitLoss));
                sprBPSetOff_Sheet1.Cells[3, 3].Value = BLADC;
                if (PLPrevTotal > 0)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(PLPrevTotal);
                    if (BLADC >= PLPrevTotal)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = PLPrevTotal;
                        BLADC = BLADC - PLPrevTotal;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = BLADC;
                        BLADC = 0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }

                if (SpecifiedPrevTotal > 0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(SpecifiedPrevTotal);
                    if (BLADC > 0)
                    {
                        if (BLADC >= SpecifiedPrevTotal)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = SpecifiedPrevTotal;
                            BLADC = BLADC - SpecifiedPrevTotal;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = BLADC;
                            BLADC = 0;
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

                if (Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) > 0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value));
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

        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtRentEarlierYear.Text));
        }

        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            // This command button click action is to access the details of Co-
            // Owner of property
            if (!grpITR2CoOwnProperty.Visible)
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
