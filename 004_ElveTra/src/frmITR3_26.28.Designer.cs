using System;
using System.ComponentModel;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3_26 : System.Windows.Forms.Form
{
    private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
        {
            string strMultiCountry = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
            sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strMultiCountry, "-")[0]);
            sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strMultiCountry, "-")[1]);
        }
    }

    private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
    {
        txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtHPPassInc.Text));
    }

    private void lblChrome_Click(object sender, EventArgs e)
    {
        BackgroundWorker bwDitLogin = new BackgroundWorker();
        bwDitLogin.DoWork += bwDitLogin_DoWork;
        bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
        bwDitLogin.RunWorkerAsync();
    }

    private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
    {
    }

    private void txtCashDonationA_TextChanged(object sender, EventArgs e)
    {
        txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
    }

    private void txtOthDonationA_TextChanged(object sender, EventArgs e)
    {
        txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
    }

    private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
    {
        txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
    }

    private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
    {
        txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
    }

    private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        int lastColumn = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
        for (i = 4; i <= lastColumn; i++)
        {
            sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);
            sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
            if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0d & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
            {
                sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
            }
            else
            {
                sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
            }
        }
        CalculateTotalCG();
    }

    private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTotalLTCGImmblPrprty.Text = "";
        txtTotalExcessTax.Text = "";

        int lastColumn = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;

        for (i = 4; i <= lastColumn; i++)
        {
            if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, i].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, i].Text) && DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, i].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
            {

                sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);

                if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                {
                    sprLTCGLand_Sheet1.Cells[7, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value);
                    sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[24, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value);
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[7, i].Value = 0;
                    sprLTCGLand_Sheet1.Cells[11, i].Value = 0;
                }

                sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value);
                    if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) < 0d)
                    {
                        sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                    }

                    sprLTCGLand_Sheet1.Cells[16, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value);
                }

                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[16, i].Value) < 0d)
                {
                    sprLTCGLand_Sheet1.Cells[16, i].Value = 0;
                }

                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value) > 0d & Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[15, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[15, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value);
                }

                if (Operators.CompareString(cboResStatus.Text, "Resident", false) == 0 | Operators.CompareString(cboResStatus.Text, "R-NOR", false) == 0)
                {
                    sprLTCGLand_Sheet1.Cells[18, i].Value = Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[15, i].Value) * 0.125d);
                    if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[18, i].Value, 0, false))
                    {
                        sprLTCGLand_Sheet1.Cells[18, i].Value = 0;
                    }

                    sprLTCGLand_Sheet1.Cells[19, i].Value = Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[16, i].Value) * 0.2d);
                    if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[19, i].Value, 0, false))
                    {
                        sprLTCGLand_Sheet1.Cells[19, i].Value = 0;
                    }

                    sprLTCGLand_Sheet1.Cells[20, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[18, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[19, i].Value);
                    if (Operators.ConditionalCompareObjectLess(sprLTCGLand_Sheet1.Cells[20, i].Value, 0, false))
                    {
                        sprLTCGLand_Sheet1.Cells[20, i].Value = 0;
                    }
                }

                txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGImmblPrprty.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[15, i].Value));
            }

            txtTotalExcessTax.Text = Conversions.ToString(Conversion.Val(txtTotalExcessTax.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[20, i].Value));
        }

        if (Conversion.Val(txtTotalExcessTax.Text) < 0d)
        {
            txtTotalExcessTax.Text = Conversions.ToString(0);
        }

        if (!blnLoadFormITR)
        {
            CalculateTotalCG();
        }
    }

    private void sprGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            var Set1 = sprGST_Sheet1;
            Set1.RowCount += 1;
        }
    }

    private void sprEmtDTAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            var Set1 = (sprEmtDTAA_Sheet1);
            Set1.RowCount += 1;
        }
    }

    private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
        {
            sprTDS16A_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
        }
        else
        {
            sprTDS16A_Sheet1.Cells[e.Row, 5].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 9].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
            sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
        }
    }

    private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        int TableRecord = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
        txtSellerTDS.Text = Conversions.ToString(0);
        int row1;
        for (row1 = 0; row1 <= TableRecord; row1++)
        {
            txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[row1, 9].Value));
        }
    }

    private void sprTDS16_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        int TableRecord = sprTDS16_Sheet1.NonEmptyRowCount - 1;
        txtIncChargableSal.Text = "";
        txtTotalTDS16.Text = "";
        int row1;
        for (row1 = 0; row1 <= TableRecord; row1++)
        {
            txtIncChargableSal.Text = Conversions.ToString(Conversion.Val(txtIncChargableSal.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[row1, 2].Value));
            txtTotalTDS16.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[row1, 3].Value));
        }
    }

    private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        int TableRecord = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
        txtTDS16A.Text = "";
        int row1;
        for (row1 = 0; row1 <= TableRecord; row1++)

            txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[row1, 9].Value));
    }

    private void sprTDS26QB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
        {
            sprTDS26QB_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.White;
        }
        else
        {
            sprTDS26QB_Sheet1.Cells[e.Row, 5].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 9].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = Color.White;
            sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
        }
    }



    private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            var Set1 = sprCG112A_Sheet1;
            Set1.RowCount += 1;
        }
    }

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
        short TableRecord = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
        short R = 0;
        while (R <= TableRecord)
        {
            txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 6].Value));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 7].Value));
            txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 8].Value));
            txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 9].Value));
            txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 10].Value));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 11].Value));
            txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 12].Value));
            txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 13].Value));
            txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[R, 14].Value));
            R++;
        }
        txtSaleValue112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue112A.Text)));
        txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)));
        txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)));
        txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)));
        txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text)));
        txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
        txtExpExclCnctTransfer112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)));
        txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text)));
        txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text)));
        sprLTCG_Sheet1.Cells[17, 4].Value = Conversion.Val(txtBalance112A.Text);
        if (!blnLoadFormITR)
        {
            sprLTCG_Change(null, null);
        }
    }

    private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        Cal_Capital112A((short)e.Row);
    }
}
