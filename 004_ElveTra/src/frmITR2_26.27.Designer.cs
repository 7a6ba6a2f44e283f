using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if ((sprTDS16A_Sheet1.Cells[e.Row, 0].Text ?? "") == "O - Other PAN")
            {
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 12].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.White;
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 12].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
        }

        private void sprTDS26QB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if ((sprTDS26QB_Sheet1.Cells[e.Row, 0].Text ?? "") == "O - Other PAN")
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 12].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.White;
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 12].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
        }

        private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            short IncCol = 1;
            switch (ITRDetailsTag ?? "")
            {
                case "Sal_89A":
                    {
                        IncCol = 2;
                        break;
                    }

                case "ESOP":
                    {
                        IncCol = 2;
                        break;
                    }

                case "LTCG_ImproveIndex":
                    {
                        IncCol = 3;
                        break;
                    }
            }
            txtITRDetails.Text = Conversions.ToString(0);
            for (short intCnt = 0; intCnt <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; intCnt++)
                txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, IncCol].Value));
        }

        private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRDetails_Sheet1.RowCount += 1;
            }
        }

        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            sprITRDetails_Change(null, null);
            DataRow drwLTCG_Improve;
            switch (ITRDetailsTag ?? "")
            {
                case "LTCG_ImproveIndex":
                    {
                        for (short i = 4; i < sprLTCGLand_Sheet1.ColumnCount; i++)
                        {
                            double dblTrnAmt = 0;
                            double dblTrnAmt2 = 0;
                            for (short j = 0; j <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; j++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, i - 3, false))
                                {
                                    dblTrnAmt = dblTrnAmt + Conversion.Val(sprITRDetails_Sheet1.Cells[j, 1].Value);
                                    dblTrnAmt2 = dblTrnAmt2 + Conversion.Val(sprITRDetails_Sheet1.Cells[j, 3].Value);
                                }
                            }
                            if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, i].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[23, i].Text))
                            {
                                if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, i].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                {
                                    sprLTCGLand_Sheet1.Cells[8, i].Value = dblTrnAmt;
                                    sprLTCGLand_Sheet1.Cells[24, i].Value = dblTrnAmt2;
                                }
                                else
                                {
                                    sprLTCGLand_Sheet1.Cells[8, i].Value = dblTrnAmt2;
                                }
                            }
                        }

                        dtLTCG_Improve.Clear();
                        for (short intCnt = 0; intCnt <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; intCnt++)
                        {
                            drwLTCG_Improve = dtLTCG_Improve.NewRow();
                            drwLTCG_Improve["AssesseeNo"] = ElveTra.TPITRMod1.intAssesseeNo;
                            drwLTCG_Improve["AY"] = ElveTra.TPITRMod1.strAY;
                            drwLTCG_Improve["Description"] = ITRDetailsTag;
                            drwLTCG_Improve["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, 0].Value);
                            drwLTCG_Improve["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, 1].Value);
                            drwLTCG_Improve["Col3"] = sprITRDetails_Sheet1.Cells[intCnt, 2].Text;
                            drwLTCG_Improve["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, 3].Value);
                            drwLTCG_Improve["ITRType"] = "ITR-2";
                            dtLTCG_Improve.Rows.Add(drwLTCG_Improve);
                        }

                        sprLTCGLand_Change(null, null);
                        break;
                    }

                case "ESOP":
                    {
                        dtESOP.Clear();
                        for (short intCnt = 0; intCnt <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; intCnt++)
                        {
                            drwLTCG_Improve = dtESOP.NewRow();
                            drwLTCG_Improve["AssesseeNo"] = ElveTra.TPITRMod1.intAssesseeNo;
                            drwLTCG_Improve["AY"] = ElveTra.TPITRMod1.strAY;
                            drwLTCG_Improve["Description"] = ITRDetailsTag;
                            drwLTCG_Improve["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, 0].Value);
                            drwLTCG_Improve["Col2"] = sprITRDetails_Sheet1.Cells[intCnt, 1].Text;
                            drwLTCG_Improve["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, 2].Value);
                            drwLTCG_Improve["ITRType"] = "ITR-2";
                            dtESOP.Rows.Add(drwLTCG_Improve);
                        }

                        break;
                    }

                case "Sal_89A":
                    {
                        dtSal_89A.Clear();
                        for (short i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i++)
                            sprSalary_Sheet1.Cells[i, 8].Value = 0;
                        for (short intCnt = 0; intCnt <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; intCnt++)
                        {
                            drwLTCG_Improve = dtSal_89A.NewRow();
                            drwLTCG_Improve["AssesseeNo"] = ElveTra.TPITRMod1.intAssesseeNo;
                            drwLTCG_Improve["AY"] = ElveTra.TPITRMod1.strAY;
                            drwLTCG_Improve["Description"] = ITRDetailsTag;
                            drwLTCG_Improve["Col1"] = sprITRDetails_Sheet1.Cells[intCnt, 0].Text;
                            drwLTCG_Improve["Col2"] = sprITRDetails_Sheet1.Cells[intCnt, 1].Text;
                            drwLTCG_Improve["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, 2].Value);
                            drwLTCG_Improve["ITRType"] = "ITR-2";
                            dtSal_89A.Rows.Add(drwLTCG_Improve);
                        }

                        for (short i = 0; i <= sprSalary_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            for (short intCnt = 0; intCnt <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; intCnt++)
                            {
                                if (i + 1 == Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, 0].Value))
                                {
                                    sprSalary_Sheet1.Cells[i, 8].Value = Conversion.Val(sprSalary_Sheet1.Cells[i, 8].Value) + Conversion.Val(sprITRDetails_Sheet1.Cells[intCnt, 2].Value);
                                }
                            }
                        }

                        sprSalary_Change(null, null);
                        break;
                    }
            }
        }

        private void sprDirector_Enter(object sender, EventArgs e)
        {
            ElveTra.TPITRMod1.MaximiseSpread(sprDirector);
        }

        private void sprDirector_Leave(object sender, EventArgs e)
        {
            ElveTra.TPITRMod1.MinimisedSprad(sprDirector);
        }

        private void sprDirector_MouseDown(object sender, MouseEventArgs e)
        {
            ElveTra.TPITRMod1.activeSpread = sprDirector;
        }

        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCG112A_Sheet1.RowCount += 1;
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
            txtTot112A.Text = "";
            for (short intCol = 0; intCol <= sprCG112A_Sheet1.NonEmptyRowCount - 1; intCol++)
            {
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 6].Value));             // Sale Value = Full value of Consideration
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 7].Value));             // Cost of Acquisition without indexation
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 8].Value));             // Cost of acquisition Cost of improvement without indexation 
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 9].Value));  // Balance (LTCG before adjusting Section 112A)
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 10].Value));                                   // FMV 
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 11].Value));  // Fair Market Value
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 12].Value)); // Expenditure wholle or partly in cnct to 
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 13].Value));                 // Deduction
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[intCol, 14].Value));                    // Balance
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
            sprLTCG_Sheet1.Cells[11, 4].Value = Conversion.Val(txtBalance112A.Text);
            txtTot112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text));

            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }

        private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital112A(Convert.ToInt16(e.Row));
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
            txtTot115AD.Text = "";
            for (short intCol = 0; intCol <= sprCG115AD_Sheet1.NonEmptyRowCount - 1; intCol++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 6].Value));             // Sale Value = Full value of Consideration
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 7].Value));             // Cost of Acquisition without indexation
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 8].Value));             // Cost of acquisition Cost of improvement without indexation 
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 9].Value));  // Balance (LTCG before adjusting Section 112A)
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 10].Value));                                   // FMV 
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 11].Value));  // Fair Market Value
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 12].Value)); // Expenditure wholle or partly in cnct to 
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 13].Value));                 // Deduction
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[intCol, 14].Value));                    // Balance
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
            sprLTCG_Sheet1.Cells[34, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            txtTot115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text));

            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }
    }
}
