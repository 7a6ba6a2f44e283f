namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.VisualBasic;
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using System.Drawing;
    
    
    public partial class frmITR3U_24 : Form
    {
        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtHPPassInc.Text));
        }
        private void lblChrome_Click(object sender, EventArgs e)
        {
            var worker = new System.ComponentModel.BackgroundWorker();
            worker.DoWork += bwDitLogin_DoWork;
            worker.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            worker.RunWorkerAsync();
        }
        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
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
            int loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                sprSTCGLand_Sheet1.Cells[(int)9, i].Value = (object)(Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)8, i].Value));
                sprSTCGLand_Sheet1.Cells[(int)10, i].Value = (object)(Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)9, i].Value));
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)11, i].Value) > (double)0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)10, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[(int)12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[(int)12, i].Value = (object)(Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[(int)11, i].Value));
                }
            }
            CalculateTotalCG();
        }

        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int loopTo = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                sprLTCGLand_Sheet1.Cells[(int)10, i].Value = (object)(Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)8, i].Value));
                sprLTCGLand_Sheet1.Cells[(int)11, i].Value = (object)(Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)10, i].Value));
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)12, i].Value) > (double)0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)11, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[(int)13, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[(int)13, i].Value = (object)(Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[(int)12, i].Value));
                }
            }
            CalculateTotalCG();
        }

        private void sprGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprGST_Sheet1.RowCount += 1;
        }

        private void sprEmtDTAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprEmtDTAA_Sheet1.RowCount += 1;
        }

        private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[(int)e.Row, 0].Text, Conversions.ToString('O') + " - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[(int)e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[(int)e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[(int)e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[(int)e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[(int)e.Row, 6].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[(int)e.Row, 7].BackColor = Color.White;
            }
            else
            {
                sprTDS16A_Sheet1.Cells[(int)e.Row, 5].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[(int)e.Row, 9].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[(int)e.Row, 10].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[(int)e.Row, 11].BackColor = Color.White;
                sprTDS16A_Sheet1.Cells[(int)e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[(int)e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
            }
        }

        private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSellerTDS.Text = Conversions.ToString(0);
            int i;
            int loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[i, 9].Value));
        }

        private void sprTDS16_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChargableSal.Text = "";
            txtTotalTDS16.Text = "";
            int i;
            int loopTo = sprTDS16_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
            {
                txtIncChargableSal.Text = Conversions.ToString(Conversion.Val(txtIncChargableSal.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[(int)i, 2].Value));
                txtTotalTDS16.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[(int)i, 3].Value));
            }
        }

        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS16A.Text = "";
            int i;
            int loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
                txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[(int)i, 9].Value));
        }

        private void sprTDS26QB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[(int)e.Row, 0].Text, Conversions.ToString('O') + " - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 10].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 11].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 6].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 7].BackColor = Color.White;
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 5].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 9].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 10].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 11].BackColor = Color.White;
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[(int)e.Row, 7].BackColor = Color.FromArgb(224, 224, 224);
            }
        }

        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprCG112A_Sheet1.RowCount += 1;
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
            short i;
            int loopTo = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 5].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 6].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 7].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 8].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 9].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 10].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 11].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 12].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[(int)i, 13].Value));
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
            sprLTCG_Sheet1.Cells[37, 4].Value = System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(Conversion.Val(txtBalance112A.Text));
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }

        private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital112A((short)e.Row);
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
            int loopTo = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 5].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 6].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 7].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 8].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 9].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 10].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 11].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 12].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[(int)i, 13].Value));
            }
            txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue115AD.Text)));
            txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)));
            txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)));
            txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
            txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV115AD.Text)));
            txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
            txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)));
            txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions115AD.Text)));
            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text)));
            sprLTCG_Sheet1.Cells[71, 4].Value = System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(Math.Round(Conversion.Val(txtBalance115AD.Text)));
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }
    }
}
