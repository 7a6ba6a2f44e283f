using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

using System.Data;
using System.Security.Cryptography;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private void CGIntraSetoff()
        {
            TPITRMod1.strsql = "select * from CGSetoff where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
            System.Data.DataTable Tab = new System.Data.DataTable();
            Tab = Connect.GetTable(TPITRMod1.strsql);
            string strHead = "";
            short j = 0;

            // Blank Grid

            for (int i = 1; i <= 9; i++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
            }

            if (Tab.Rows.Count > 0)
            {
                for (int i = 0; i <= Tab.Rows.Count - 1; i++)
                {
                    strHead = Conversions.ToString(Interaction.IIf(Information.IsDBNull(Tab.Rows[i]["TypeOfCapital"].ToString()), "", Tab.Rows[i]["TypeOfCapital"].ToString()));
                    switch (strHead ?? "")
                    {
                        case "Loss to be set off":
                            {
                                j = 0;
                                break;
                            }

                        case "Short Term Capital Gain @ 15 %":
                            {
                                j = 1;
                                break;
                            }

                        case "Short Term Capital Gain @ 20 %":
                            {
                                j = 2;
                                break;
                            }

                        case "Short Term Capital Gain @ 30 %":
                            {
                                j = 3;
                                break;
                            }

                        case "Short Term Capital Gain @ App.":
                            {
                                j = 4;
                                break;
                            }

                        case "Long Term Capital Gain @ 10%":
                            {
                                j = 6;
                                break;
                            }

                        case "Long Term Capital Gain @ 12.5 %":
                            {
                                j = 7;
                                break;
                            }

                        case "Long Term Capital Gain @20%":
                            {
                                j = 8;
                                break;
                            }

                        case "Total Loss set off ":
                            {
                                j = 10;
                                break;
                            }

                        case "Loss remaining after set off ":
                            {
                                j = 11;
                                break;
                            }
                    }
                    sprCGSetOffLOsses_Sheet1.Cells[j, 2].Value = Conversion.Val(Tab.Rows[i]["Income"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[j, 3].Value = Conversion.Val(Tab.Rows[i]["STCG15"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[j, 4].Value = Conversion.Val(Tab.Rows[i]["STCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[j, 5].Value = Conversion.Val(Tab.Rows[i]["STCG30"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[j, 6].Value = Conversion.Val(Tab.Rows[i]["STCGApp"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[j, 8].Value = Conversion.Val(Tab.Rows[i]["LTCG10"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[j, 9].Value = Conversion.Val(Tab.Rows[i]["LTCG125"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[j, 10].Value = Conversion.Val(Tab.Rows[i]["LTCG20"].ToString());
                    sprCGSetOffLOsses_Sheet1.Cells[j, 12].Value = Conversion.Val(Tab.Rows[i]["CGafterSetOff"].ToString());
                }
            }
        }

        private void sprDeduct9_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                    sprDeduct9_Sheet1.RowCount = sprDeduct9_Sheet1.RowCount + 1;
            }
        }

        private void TabControl1_Click(object sender, EventArgs e)
        {
            if (TabControl1.SelectedIndex == 32)
            {
                CheckXMLFileForValidation(0);
            }
            else
            {
                SetSpreadWidth(Conversions.ToShort(TabControl1.SelectedIndex));
            }
        }

        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            Graphics g;
            string txt;
            int x;
            int y;
            SizeF sizeOfTxt;

            TabControl TabCtrl = (TabControl)sender;

            g = e.Graphics;

            txt = TabCtrl.TabPages[e.Index].Text;
            sizeOfTxt = g.MeasureString(txt, TabCtrl.Font);

            x = e.Bounds.Left + 6;
            y = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - sizeOfTxt.Height) / 2f);
            if ((TabCtrl.SelectedIndex == e.Index))
            {

                var stringFormat = new StringFormat();
                stringFormat.Alignment = StringAlignment.Near;
                stringFormat.LineAlignment = StringAlignment.Center;
                Font fontBold = new Font(TabControl1.Font, FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, fontBold, Brushes.Navy, e.Bounds, new StringFormat(stringFormat));
            }
            else
            {
                g.DrawString(txt, this.Font, Brushes.Black, x, y);
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            streReturnFile = TPITRMod1.DBPath + @"\ITR\" + "ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\" + "ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\" + "ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "T";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\" + "ITR-5 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";

            if (blnLoadFormITR == false)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");
                        ImportFromJson(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }

                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    txtReceiptNo.Text = strAckNo;

                    mskRetDate.Text = strAckDate;

                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {

                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any" + " mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");

                    txtOrgName.Focus();

                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");

                        ImportFromJson(streReturnFileIntimation);


                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                        return;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;

                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");

                        ImportFromJson(streReturnFileDefective);


                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }

                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    txtReceiptNo.Text = strAckNo;
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
                {
                    ImportFromJson(streReturnFile);
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                }
                else
                {
                    lblFillFrom.Text = "Fill from Computation";
                    lblFillFrom.ForeColor = Color.Blue;
                }
            }
        }

        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }

        private void sprMemberInfo_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalRenumeration.Text = Conversions.ToString(0);
            for (int i = 0; i <= sprMemberInfo_Sheet1.NonEmptyRowCount - 1; i++){ txtTotalRenumeration.Text = Conversions.ToString(Conversion.Val(txtTotalRenumeration.Text) + Conversion.Val(sprMemberInfo_Sheet1.Cells[i, 10].Value));}
        }

        private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string str = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (str.Contains("|"))
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "|")[2]); sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "|")[1]);
            }
        }

        private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }

        private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprGoodsTraded_Sheet1.RowCount = (sprGoodsTraded_Sheet1.RowCount + 1);
            }
        }

        private void sprGoodsTraded_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGoodsTraded;
        }

        private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprRawmaterial_Sheet1.RowCount = (sprRawmaterial_Sheet1.RowCount + 1);
            }
        }

        private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprRawmaterial;
        }

        private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprFinishedProduct_Sheet1.RowCount = (sprFinishedProduct_Sheet1.RowCount + 1);
            }
        }

        private void sprFinishedProduct_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprFinishedProduct;
        }

        private void txtHPIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotal.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(txtVDACG.Text) + Conversion.Val(txtCGIncome.Text));
        }

        private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
        {
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txtBP115BBF.Text));
        }

        private void txtSTCG15Per_TextChanged(object sender, EventArgs e)
        {
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG20Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTCGAppRate.Text) + Conversion.Val(txtSTCGDTAARate.Text));
        }

        private void txtLTCG10Per_TextChanged(object sender, EventArgs e)
        {
            txtLTCG.Text = Conversions.ToString(Conversion.Val(txtLTCG10Per.Text) + Conversion.Val(txtLTCG125Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text));
        }

        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text));
        }

        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text));
        }

        private void txtTotal_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text) < 0)
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(txtTotal.Text) - Conversion.Val(txtLossesOfCurrentYear.Text));
            }
        }

        private void txtBalanceAftSetOff_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text) < 0)
            {
                txtGrossTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceAftSetOff.Text) - Conversion.Val(txtBfLossesSetOff.Text));
            }
        }

        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text) - Conversion.Val(txtDeduction10A.Text) < 0)
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeductionChapVIA.Text) - Conversion.Val(txtDeduction10A.Text));
            }
        }

        private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text));
        }

        public void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
        {
            {
                var withBlock = txtBalanceTotalIncome;
                withBlock.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(withBlock.Text))));
            }
            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text) < 0)
            {
                txtAggregateIncome.Text = Conversions.ToString(0);
            }
            else
            {
                txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) + Conversion.Val(txtAgriIncome.Text));
            }
            txtTotalIncItem13.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
        }

        private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
        {
            txtdeemedEducation.Text = Conversions.ToString(Math.Round(Conversion.Val((object)(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text))) * 0.04));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
        }

        private void txtdeemedTax_TextChanged(object sender, EventArgs e)
        {
            txtGrossTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtdeemedTax.Text) > Conversion.Val(txtGrossTaxLiability.Text), Conversion.Val(txtdeemedTax.Text), Conversion.Val(txtGrossTaxLiability.Text)));
            sprSchAMTC_Sheet1.Cells[0, 5].Value = (object)(Conversion.Val(txtdeemedTax.Text));
            sprSchAMTC_Sheet1.Cells[1, 5].Value = (object)(Conversion.Val(txtGrossTaxLiability.Text));
        }

        private void txtNormalRateTax_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val((object)(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text))) > 0)
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
            }
            else
            {
                txtTaxPayableOnTotalIncome.Text = Conversions.ToString(0);
            }
        }

        private void txtTaxPayableOnTotalIncome_TextChanged(object sender, EventArgs e)
        {
            txtEduCess.Text = Conversions.ToString(Math.Round(Conversion.Val((object)(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotSurcharge.Text))) * 0.04));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }

        private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val((object)(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text))) < 0)
            {
                txtTaxPayable115JD.Text = Conversions.ToString(0);
            }
            else
            {
                txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
            }
        }

        private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val((object)(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text))) < 0)
            {
                txtNetTaxLiability.Text = Conversions.ToString(0);
            }
            else
            {
                txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
            }
        }


        private void txtRelief90_TextChanged(object sender, EventArgs e)
        {
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
        }

        private void txtNetTaxLiability_TextChanged(object sender, EventArgs e)
        {
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
        }
    }
}
