using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private void FillITRU()
        {
            TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            var tmpTbl = Connect.GetTable(TPITRMod1.strsql);
            short k = 0, l = 0;

            if (tmpTbl.Rows.Count > 0)
            {
                lblFillFrom.Text = "Open Saved Data";
                cboITRUITRType.Text = tmpTbl.Rows[0]["Revretu"].ToString();
                mskITRUpan.Text = tmpTbl.Rows[0]["Pan"].ToString();
                txtITRUAssesseeName.Text = tmpTbl.Rows[0]["AssName"].ToString();
                txtITRUAdhaarNo.Text = tmpTbl.Rows[0]["AdhaarNo"].ToString();
                txtITRUAdhaarId.Text = tmpTbl.Rows[0]["AadharId"].ToString();
                cboITRUField139.Text = tmpTbl.Rows[0]["Wfield"].ToString();
                cboITRUAssyr.Text = tmpTbl.Rows[0]["PreFiledRet"].ToString();
                txtITRUAck.Text = tmpTbl.Rows[0]["Ackno"].ToString();
                mskITRUDate.Text = tmpTbl.Rows[0]["OriginalDate"].ToString();
                cboITRUfill139.Text = tmpTbl.Rows[0]["secthprov"].ToString();
                cboITRUpdatingInc.Text = tmpTbl.Rows[0]["Itr"].ToString();
                cboITRUTaxcredit.Text = tmpTbl.Rows[0]["Taxcre"].ToString();
                cboITRUTaxReturn.Text = tmpTbl.Rows[0]["Updretu"].ToString();
                txtITRUSal.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Incsal"].ToString()));
                txtITRUHP.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Inchp"].ToString()));
                txtITRUBP.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["IncBp"].ToString()));
                txtITRUCG.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Inccg"].ToString()));
                txtITRUOS.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Incothe"].ToString()));
                txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["TotaddInc"].ToString()));
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Totinc"].ToString()));
                txtITRUTotIncPartBTI.Text = txtBalanceTotalIncome.Text;
                txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Amtpay"].ToString()));
                txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Amtref"].ToString()));
                txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Amtvalidret"].ToString()));
                txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Refuclaime"].ToString()));
                txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Totrefissue"].ToString()));
                txtITRU234F.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Retofinc"].ToString()));
                txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Regasstax"].ToString()));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Refuissue"].ToString()));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Refunotissue"].ToString()));
                txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Addinc"].ToString()));
                txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Netmt"].ToString()));
                txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Taxpaid"].ToString()));
                txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(tmpTbl.Rows[0]["Relief89"].ToString()));
                sprITRUReasons.Sheets[0].RowCount = 0;
                sprITRUReasons.Sheets[0].RowCount = 5;
                i = 0;
                if ("True" == tmpTbl.Rows[0]["Retpreviously"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 1;
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["IncnotRep"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 2;
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["wrongHeadInc"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 3;
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["Reducarfwd"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 4;
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["ReduunabsDepr"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 5;
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["RedTaxcredit"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 6;
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["wrongRateTax"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 7;
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["OtherRate"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = "OTH";
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["chkLossNotReported"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 8;
                    i += 1;
                }

                if ("True" == tmpTbl.Rows[0]["Chk148"].ToString())
                {
                    sprITRUReasons.Sheets[0].Cells[i, 0].Value = 9;
                    i += 1;
                }

                mskDate148.Text = tmpTbl.Rows[0]["MskDate148"].ToString();
                txtDINNo.Text = tmpTbl.Rows[0]["txtDIN148"].ToString();

                if (Conversion.Val(tmpTbl.Rows[0]["IntUS234B"].ToString()) > (double)0)
                {
                    txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(tmpTbl.Rows[0]["IntUS234B"].ToString()));
                }

                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                tmpTbl = new System.Data.DataTable();
                tmpTbl = Connect.GetTable(TPITRMod1.strsql);

                for (short j = 0, loopTo = (short)(tmpTbl.Rows.Count - 1); j <= loopTo; j++)
                {
                    if (j >= sprITRUReturn.Sheets[0].RowCount - 1)
                        sprITRUReturn.Sheets[0].RowCount += 1;
                    sprITRUReturn.Sheets[0].Cells[j, 0].Text = Conversions.ToString(tmpTbl.Rows[j]["DepYear"]);
                    sprITRUReturn.Sheets[0].Cells[j, 1].Text = Conversions.ToString(tmpTbl.Rows[j]["RevRet"]);
                    sprITRUReturn.Sheets[0].Cells[j, 2].Text = Conversions.ToString(tmpTbl.Rows[j]["UpdRet"]);
                }

                TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                tmpTbl = new System.Data.DataTable();
                tmpTbl = Connect.GetTable(TPITRMod1.strsql);

                for (short j = 0, loopTo1 = (short)(tmpTbl.Rows.Count - 1); j <= loopTo1; j++)
                {
                    if (tmpTbl.Rows[j]["PaymentType"].ToString() == "140B(1)")
                    {
                        if (k >= sprITRUTxPayment.Sheets[0].RowCount - 1)
                            sprITRUTxPayment.Sheets[0].RowCount += 1;
                        sprITRUTxPayment.Sheets[0].Cells[k, 0].Text = Conversions.ToString(tmpTbl.Rows[j]["Bsrcode"]);
                        sprITRUTxPayment.Sheets[0].Cells[k, 1].Text = Conversions.ToString(tmpTbl.Rows[j]["Paymdate"]);
                        sprITRUTxPayment.Sheets[0].Cells[k, 2].Text = Conversions.ToString(tmpTbl.Rows[j]["Challanno"]);
                        sprITRUTxPayment.Sheets[0].Cells[k, 3].Text = Conversions.ToString(tmpTbl.Rows[j]["Amt"]);
                        k = (short)(k + 1);
                    }
                    else
                    {
                        if (l >= sprITRUTxPayment2.Sheets[0].RowCount - 1)
                            sprITRUTxPayment2.Sheets[0].RowCount += 1;
                        sprITRUTxPayment2.Sheets[0].Cells[l, 0].Text = Conversions.ToString(tmpTbl.Rows[j]["Bsrcode"]);
                        sprITRUTxPayment2.Sheets[0].Cells[l, 1].Text = Conversions.ToString(tmpTbl.Rows[j]["Paymdate"]);
                        sprITRUTxPayment2.Sheets[0].Cells[l, 2].Text = Conversions.ToString(tmpTbl.Rows[j]["Challanno"]);
                        sprITRUTxPayment2.Sheets[0].Cells[l, 3].Text = Conversions.ToString(tmpTbl.Rows[j]["Amt"]);
                        l = (short)(l + 1);
                    }
                }

                sprITRUTxPayment_Change(null, null);
                sprITRUTxPayment2_Change(null, null);
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                tmpTbl = new System.Data.DataTable();
                tmpTbl = Connect.GetTable(TPITRMod1.strsql);

                for (short j = 0, loopTo2 = (short)(tmpTbl.Rows.Count - 1); j <= loopTo2; j++)
                {
                    if (j >= sprITRUReturn.Sheets[0].RowCount - 1)
                        sprITRUReturn.Sheets[0].RowCount += 1;
                    sprITRUReturn.Sheets[0].Cells[j, 0].Text = tmpTbl.Rows[j]["DepYear"].ToString();
                    sprITRUReturn.Sheets[0].Cells[j, 1].Text = tmpTbl.Rows[j]["RevRet"].ToString();
                    sprITRUReturn.Sheets[0].Cells[j, 2].Text = tmpTbl.Rows[j]["UpdRet"].ToString();
                }
            }
        }

        private void FillITRDetails(string strMode)
        {
            switch ((strMode ?? ""))
            {
                case "Saved":
                    {
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_10dDed'";
                        dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_DeemedInc'";
                        dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_Land'";
                        dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_LandDed'";
                        dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_DeemedCG'";
                        dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_6FDed'";
                        dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_LandDed'";
                        dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_Land'";
                        dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_TR_OOR'";
                        dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_TR_ODE'";
                        dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_AOI'";
                        dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_OthEx'";
                        dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_BadD'";
                        dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_OthBadD'";
                        dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_44AE'";
                        dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='BP_Exempt'";
                        dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='BP_Exempt'";
                        dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_2a'";
                        dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_Improve'";
                        dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_2a'";
                        dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        break;
                    }

                default:
                    {
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5'";
                        dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
                        dtLTCG_DeemedInc = dtLTCG_9dDed.Copy();
                        dtLTCG_Land = dtLTCG_9dDed.Copy();
                        dtLTCG_LandDed = dtLTCG_9dDed.Copy();
                        dtSTCG_DeemedCG = dtLTCG_9dDed.Copy();
                        dtSTCG_6FDed = dtLTCG_9dDed.Copy();
                        dtSTCG_LandDed = dtLTCG_9dDed.Copy();
                        dtSTCG_Land = dtLTCG_9dDed.Copy();
                        dtPL_TR_OOR = dtLTCG_9dDed.Copy();
                        dtPL_TR_ODE = dtLTCG_9dDed.Copy();
                        dtPL_AOI = dtLTCG_9dDed.Copy();
                        dtPL_OthEx = dtLTCG_9dDed.Copy();
                        dtPL_BadD = dtLTCG_9dDed.Copy();
                        dtPL_OthBadD = dtLTCG_9dDed.Copy();
                        dtPL_44AE = dtLTCG_9dDed.Copy();
                        dtBP_Exempt = dtLTCG_9dDed.Copy();
                        dtBP_IncCredited = dtLTCG_9dDed.Copy();
                        dtLTCG_2a = dtLTCG_9dDed.Copy();
                        dtLTCG_Improve = dtLTCG_9dDed.Copy();
                        dtSTCG_2a = dtLTCG_9dDed.Copy();
                        break;
                    }
            }
        }

        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    {
                        sprUnlisted.Width = TabPage1.Width - 50;
                        break;
                    }
                // Member Information
                case 1:
                    {
                        sprMemberInfo.Width = TabPage19.Width - 50;
                        break;
                    }
                // Balance Sheet
                case 2:
                    {
                        sprBalanceSheet.Height = TabPage24.Height - 40;
                        break;
                    }
                // Trading A/C
                case 3:
                    {
                        sprTrading.Height = TabPage28.Height - 20;
                        break;
                    }
                // PL A/C
                case 4:
                    {
                        sprPLAccount.Height = TabPage25.Height - 40;
                        break;
                    }
                // Other Information
                case 5:
                    {
                        sprOI.Height = TabPage26.Height - 35;
                        break;
                    }
                // BP Schedule
                case 11:
                    {
                        sprSchBP.Height = TabPage8.Height - 35;
                        break;
                    }

                case 14:
                    {
                        sprSTCGLand.Width = TabPage6.Width - 50;
                        break;
                    }

                case 15:
                    {
                        sprLTCGLand.Width = TabPage15.Width - 50;
                        break;
                    }
                // TDS
                case 24:
                    {
                        sprTDS26QB.Width = TabPage12.Width - 50;
                        sprTDS16A.Width = TabPage12.Width - 50;
                        sprTCS.Width = TabPage12.Width - 50;
                        break;
                    }

                // FA Schedule
                case 26:
                    {
                        sprSchITR2FAA.Width = TabPage18.Width - 50;
                        sprSchITR2FA2.Width = TabPage18.Width - 50;
                        sprSchITR2FA3.Width = TabPage18.Width - 50;
                        sprSchITR2FA4.Width = TabPage18.Width - 50;
                        sprITR2SchFAB.Width = TabPage18.Width - 50;
                        sprITR2SchFAC.Width = TabPage18.Width - 50;
                        sprITR2SchFAD.Width = TabPage18.Width - 50;
                        sprITR2SchFAE.Width = TabPage18.Width - 50;
                        sprITR2SchFAF.Width = TabPage18.Width - 50;
                        sprITR2SchFAG.Width = TabPage18.Width - 50;
                        break;
                    }
                // PTI Schedule
                case 25:
                    {
                        sprPTI.Width = TabPage13.Width - 50;
                        break;
                    }

                // CG112A
                case 27:
                    {
                        sprCG112A.Width = TabPage29.Width - 50;
                        break;
                    }

                // CG115AD
                case 28:
                    {
                        sprCG115AD.Width = TabPage30.Width - 50;
                        break;
                    }

                case 29:
                    {
                        sprVDA.Width = TabPage31.Width - 50;
                        break;
                    }
            }
        }

        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            pnlLTCG9.Visible = false;
            var cellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
            cellType.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG.Sheets[0].Cells[103, 4].CellType = cellType;
            sprLTCG.Sheets[0].Cells[103, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
        }

        private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprLTCGLand.Sheets[0].ColumnCount += 1;
                TPITRMod1.SprLandWidth(sprLTCGLand.Sheets[0]);
            }
        }

        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (i = 4; i <= sprLTCGLand.Sheets[0].NonEmptyColumnCount - 1; i++)
            {
                sprLTCGLand.Sheets[0].Cells[11, i].Value = (Conversion.Val(sprLTCGLand.Sheets[0].Cells[6, i].Value) + Conversion.Val(sprLTCGLand.Sheets[0].Cells[8, i].Value) + Conversion.Val(sprLTCGLand.Sheets[0].Cells[9, i].Value) + Conversion.Val(sprLTCGLand.Sheets[0].Cells[10, i].Value));
                sprLTCGLand.Sheets[0].Cells[12, i].Value = Conversion.Val(sprLTCGLand.Sheets[0].Cells[4, i].Value) - Conversion.Val(sprLTCGLand.Sheets[0].Cells[11, i].Value);
                if (Conversion.Val(sprLTCGLand.Sheets[0].Cells[13, i].Value) > (double)0 & Conversion.Val(sprLTCGLand.Sheets[0].Cells[13, i].Value) > Conversion.Val(sprLTCGLand.Sheets[0].Cells[12, i].Value))
                {
                    sprLTCGLand.Sheets[0].Cells[14, i].Value = 0;
                }
                else
                {
                    sprLTCGLand.Sheets[0].Cells[14, i].Value = Conversion.Val(sprLTCGLand.Sheets[0].Cells[12, i].Value) - Conversion.Val(sprLTCGLand.Sheets[0].Cells[13, i].Value);
                }
            }

            CalculateTotalCG();
        }
    }
}
