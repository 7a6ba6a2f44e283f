using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int loopTo;
            int intCol;
            intCol = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4, loopTo = intCol; i <= loopTo; i++)
            {
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                sprSTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value);
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value) > 0d & Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
                }
            }

            CalculateTotalCG();
        }

        private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSTCGLand_Sheet1.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }


        private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }

        private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 7].Value);
        }

        private void cboAsseseeRepFlg_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", false) == 0)
            {
                txtReprName.Enabled = true;
                txtReprAddress.Enabled = true;
                mskReprPAN.Enabled = true;
            }
        }

        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptDTAA.Text = "";
            txtISchEITotal.Text = "";
            txtExemptDTAA.Text = Conversions.ToString(0);
            var loopTo = (short)(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
            for (short intRow = 0; intRow <= loopTo; intRow++)
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[intRow, 0].Value));
        }

        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string str = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(str, "-")[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(str, "-")[1]);
            }
        }

        private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            cboSubStatus.Items.Clear();
            switch (cboStatus.Text ?? "")
            {
                case "Firm":
                    {
                        cboSubStatus.Items.Add("Partnership Firm");
                        cboSubStatus.Items.Add("Limited Liability Partnership");
                        blnAMTApp = true;
                        break;
                    }

                case "Local authority":
                    {
                        blnAMTApp = true;
                        break;
                    }

                case "AOP/BOI":
                    {
                        cboSubStatus.Items.Add("Cooperative Society");
                        cboSubStatus.Items.Add("Any Other AOP/BOI");
                        cboSubStatus.Items.Add("Society Registered under Societies Registration act-1860 or any other law corresponding to that Act");
                        cboSubStatus.Items.Add("Trust other than trust eligible to file return in ITR-7");
                        cboSubStatus.Items.Add("Cooperative Bank - Primary Agricultural Credit Society");
                        cboSubStatus.Items.Add("Cooperative Bank - Primary Co-operative Agricultural and Rural Development bank");
                        cboSubStatus.Items.Add("Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank");
                        cboSubStatus.Items.Add("Business Trust");
                        cboSubStatus.Items.Add("Investment Fund");
                        blnAMTApp = false;
                        break;
                    }

                case "Artificial juridical person":
                    {
                        cboSubStatus.Items.Add("Estate of the deseased");
                        cboSubStatus.Items.Add("Estate of the insolvent");
                        cboSubStatus.Items.Add("Other AJP");
                        blnAMTApp = false;
                        break;
                    }
            }
        }

        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        private void txtOthDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        private void txtAmtDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        private void txtELgAmtDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        private void sprUnlisted_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprUnlisted_Sheet1.RowCount = sprUnlisted_Sheet1.RowCount + 1;
            }
        }

        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }

        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCG112A_Sheet1.RowCount = sprCG112A_Sheet1.RowCount + 1;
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
            var loopTo = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (short intRow = 0; intRow <= loopTo; intRow++)
            {
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 13].Value));
            }

            txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text), 4));
            txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text), 4));
            txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text), 4));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text), 4));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            if (txtFairMktValueCapAst112A.Text.Length > 14 && txtFairMktValueCapAst112A.Text.Length - 14 > 0 & txtFairMktValueCapAst112A.Text.Length - 14 <= 4)
            {
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text), txtFairMktValueCapAst112A.Text.Length - 14));
            }

            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text)));
            sprLTCG_Sheet1.Cells[42, 4].Value = Math.Round(Conversion.Val(txtBalance112A.Text));
            if (!blnLoadFormITR)
            {
                sprLTCG_Change(null, null);
            }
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
            var loopTo = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (short intRow = 0; intRow <= loopTo; intRow++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 13].Value));
            }

            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text), 4));
            sprLTCG_Sheet1.Cells[77, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            if (!blnLoadFormITR)
            {
                sprLTCG_Change(null, null);
            }
        }

        private void Cal_Capital115AD(short intRow)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                sprCG115AD_Sheet1.Cells[intRow, 5].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value), 4);
            }

            sprCG115AD_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value), 4);
            sprCG115AD_Sheet1.Cells[intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value)));
            sprCG115AD_Sheet1.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value)));
            sprCG115AD_Sheet1.Cells[intRow, 12].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value), 4);
            sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value), 4);
        }
    }
}
