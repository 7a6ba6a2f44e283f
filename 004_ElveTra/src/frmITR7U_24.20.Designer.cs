using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        bool blnPartBTIB2;

        #region Form Events

        private void FillITRU()
        {
            TPITRMod1.strsql = "Select * from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            short intPayCnt1 = 0, intPayCnt2 = 0;
            if (dt.Rows.Count > 0)
            {
                lblFillFrom.Text = "Open Saved Data";
                cboITRUITRType.Text = dt.Rows[0]["Revretu"].ToString();
                mskITRUpan.Text = dt.Rows[0]["Pan"].ToString();
                txtITRUAssesseeName.Text = dt.Rows[0]["AssName"].ToString();
                txtITRUAdhaarNo.Text = dt.Rows[0]["AdhaarNo"].ToString();
                txtITRUAdhaarId.Text = dt.Rows[0]["AadharId"].ToString();
                cboITRUField139.Text = dt.Rows[0]["Wfield"].ToString();
                cboITRUAssyr.Text = dt.Rows[0]["PreFiledRet"].ToString();
                txtITRUAck.Text = dt.Rows[0]["Ackno"].ToString();
                mskITRUDate.Text = dt.Rows[0]["OriginalDate"].ToString();
                cboITRUfill139.Text = dt.Rows[0]["secthprov"].ToString();
                cboITRUpdatingInc.Text = dt.Rows[0]["Itr"].ToString();
                cboITRUTaxcredit.Text = dt.Rows[0]["Taxcre"].ToString();
                cboITRUTaxReturn.Text = dt.Rows[0]["Updretu"].ToString();
                txtITRUSal.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Incsal"].ToString()));
                txtITRUHP.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Inchp"].ToString()));
                txtITRUBP.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["IncBp"].ToString()));
                txtITRUCG.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Inccg"].ToString()));
                txtITRUOS.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Incothe"].ToString()));
                txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TotaddInc"].ToString()));
                txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Totinc"].ToString()));
                txtITRUTotIncPartBTI.Text = txtBalanceTotalIncome.Text;
                txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Amtpay"].ToString()));
                txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Amtref"].ToString()));
                txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Amtvalidret"].ToString()));
                txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Refuclaime"].ToString()));
                txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Totrefissue"].ToString()));
                txtITRU234F.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Retofinc"].ToString()));
                txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Regasstax"].ToString()));
                txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Refuissue"].ToString()));
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Refunotissue"].ToString()));
                txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Addinc"].ToString()));
                txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Netmt"].ToString()));
                txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Taxpaid"].ToString()));
                txtITRURelifamt.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Relief89"].ToString()));
                sprITRUReasons_Sheet1.RowCount = 0;
                sprITRUReasons_Sheet1.RowCount = 5;
                i = 0;
                if (Operators.CompareString(dt.Rows[0]["Retpreviously"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 1;
                    i += 1;
                }

                int cnt1, cnt2;
                FarPoint.Win.Spread.SheetView view;
                if (Operators.CompareString(dt.Rows[0]["IncnotRep"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 2;
                    i += 1;
                }

                if (Operators.CompareString(dt.Rows[0]["wrongHeadInc"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 3;
                    i += 1;
                }

                if (Operators.CompareString(dt.Rows[0]["Reducarfwd"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 4;
                    i += 1;
                }

                if (Operators.CompareString(dt.Rows[0]["ReduunabsDepr"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 5;
                    i += 1;
                }

                if (Operators.CompareString(dt.Rows[0]["RedTaxcredit"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 6;
                    i += 1;
                }

                if (Operators.CompareString(dt.Rows[0]["wrongRateTax"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 7;
                    i += 1;
                }

                if (Operators.CompareString(dt.Rows[0]["OtherRate"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = "OTH";
                    i += 1;
                }

                if (Operators.CompareString(dt.Rows[0]["chkLossNotReported"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 8;
                    i += 1;
                }

                if (Operators.CompareString(dt.Rows[0]["Chk148"].ToString(), "True", false) == 0)
                {
                    sprITRUReasons_Sheet1.Cells[i, 0].Value = 9;
                    i += 1;
                }

                mskDate148.Text = dt.Rows[0]["MskDate148"].ToString();
                txtDINNo.Text = dt.Rows[0]["txtDIN148"].ToString();
                if (Conversion.Val(dt.Rows[0]["IntUS234B"].ToString()) > 0d)
                {
                    txtInt234B.Text = Conversions.ToString(Conversion.Val(txtInt234B.Text) + Conversion.Val(dt.Rows[0]["IntUS234B"].ToString()));
                }

                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                cnt1 = dt.Rows.Count - 1;
                for (cnt2 = 0; cnt2 <= cnt1; cnt2++)
                {
                    if (cnt2 >= sprITRUReturn_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView withBlock = sprITRUReturn_Sheet1;
                        view = withBlock;
                        withBlock.RowCount = view.RowCount + 1;
                    }

                    sprITRUReturn_Sheet1.Cells[cnt2, 0].Text = Conversions.ToString(dt.Rows[cnt2]["DepYear"]);
                    sprITRUReturn_Sheet1.Cells[cnt2, 1].Text = Conversions.ToString(dt.Rows[cnt2]["RevRet"]);
                    sprITRUReturn_Sheet1.Cells[cnt2, 2].Text = Conversions.ToString(dt.Rows[cnt2]["UpdRet"]);
                }

                TPITRMod1.strsql = "Select * from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                int max1 = dt.Rows.Count - 1;
                for (int index = 0; index <= max1; index++)
                {
                    if (Operators.ConditionalCompareObjectEqual(dt.Rows[index]["PaymentType"], "140B(1)", false))
                    {
                        if (intPayCnt1 >= sprITRUTxPayment_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView withBlock1 = sprITRUTxPayment_Sheet1;
                            view = withBlock1;
                            withBlock1.RowCount = view.RowCount + 1;
                        }

                        sprITRUTxPayment_Sheet1.Cells[intPayCnt1, 0].Text = Conversions.ToString(dt.Rows[index]["Bsrcode"]);
                        sprITRUTxPayment_Sheet1.Cells[intPayCnt1, 1].Text = Conversions.ToString(dt.Rows[index]["Paymdate"]);
                        sprITRUTxPayment_Sheet1.Cells[intPayCnt1, 2].Text = Conversions.ToString(dt.Rows[index]["Challanno"]);
                        sprITRUTxPayment_Sheet1.Cells[intPayCnt1, 3].Text = Conversions.ToString(dt.Rows[index]["Amt"]);
                        intPayCnt1 = (short)(intPayCnt1 + 1);
                    }
                    else
                    {
                        if (intPayCnt2 >= sprITRUTxPayment2_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView withBlock2 = sprITRUTxPayment2_Sheet1;
                            view = withBlock2;
                            withBlock2.RowCount = view.RowCount + 1;
                        }

                        sprITRUTxPayment2_Sheet1.Cells[intPayCnt2, 0].Text = Conversions.ToString(dt.Rows[index]["Bsrcode"]);
                        sprITRUTxPayment2_Sheet1.Cells[intPayCnt2, 1].Text = Conversions.ToString(dt.Rows[index]["Paymdate"]);
                        sprITRUTxPayment2_Sheet1.Cells[intPayCnt2, 2].Text = Conversions.ToString(dt.Rows[index]["Challanno"]);
                        sprITRUTxPayment2_Sheet1.Cells[intPayCnt2, 3].Text = Conversions.ToString(dt.Rows[index]["Amt"]);
                        intPayCnt2 = (short)(intPayCnt2 + 1);
                    }
                }

                sprITRUTxPayment_Change(null, null);
                sprITRUTxPayment2_Change(null, null);
                TPITRMod1.strsql = "Select * from ITRUDep where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
                dt = new DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                int cnt3, cnt4;
                cnt3 = dt.Rows.Count - 1;
                for (cnt4 = 0; cnt4 <= cnt3; cnt4++)
                {
                    if (cnt4 >= sprITRUReturn_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView withBlock3 = sprITRUReturn_Sheet1;
                        view = withBlock3;
                        withBlock3.RowCount = view.RowCount + 1;
                    }

                    sprITRUReturn_Sheet1.Cells[cnt4, 0].Text = dt.Rows[cnt4]["DepYear"].ToString();
                    sprITRUReturn_Sheet1.Cells[cnt4, 1].Text = dt.Rows[cnt4]["RevRet"].ToString();
                    sprITRUReturn_Sheet1.Cells[cnt4, 2].Text = dt.Rows[cnt4]["UpdRet"].ToString();
                }
            }
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            //CODE To Validate The JSON Code 
            CheckJsonForValidation(0);
            if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount == 0)
            {
                MessageBox.Show("PERSONAL INFORMATION :Enter details of the Project / Institution run By you.", "GalreRen IT", MessageBoxButtons.OK);
            }
          
        }

        #endregion

        #region ArrayList Sections Part B T1

        private void FillArrPartBT1AppItem()
        {
            string[] lstEntriesPartBT1App = new[] { "13A:Section 13A", "13B:Section 13B", "21:Section(10(21))", "22B:Section 10(22B)", "23A:Section 10(23A)", "23B:Section 10(23B)", "23EC:Section 10(23EC)", "23ED:Section 10(23ED)", "23EE:Section 10(23EE)"
                , "29A:Section 10(29A)", "23CIIIAB:Section 10(23C)(iiiab)", "23CIIIAC:Section 10(23C)(iiiac)", "23CIIIAD:Section 10(23C)(iiiad)", "23CIIIAE:Section 10(23C)(iiiae)", "23D:Section 10(23D)", "23DA:Section 10(23DA)"
                , "23FB:Section 10(23FB)", "24:Section(10(24))", "26:Section(10(46))", "47:Section(10(47))" };
            ArrPartBT1AppItem.AddRange(lstEntriesPartBT1App);
        }

        private void Applicability_PartBTIB1()
        {
            blnPartBTIB2 = false;
            if (ArrPartBT1AppItem.Contains(cboSecExemptionClaimed.Text))
            {
                blnPartBTIB2 = true;
                txtT2STCG15Per.Text = Conversions.ToString(Conversion.Val(txtTISTCG15Per.Text));
                txtT2STCG30Per.Text = txtTISTCG30Per.Text;
                txtT2STCGDTAA.Text = txtTISTCGDTAA.Text;
                txtT2STCGApp.Text = txtTISTCGApp.Text;
                txtT2LTCG10Per.Text = txtTILTCG10Per.Text;
                txtT2LTCG20Per.Text = txtTILTCG20Per.Text;
                txtT2LTCGDTAA.Text = txtTILTCGDTAA.Text;
                txtT2OS.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text));
                txtt2CurrentYearLoss.Text = txtCurrentYearLoss.Text;
                txtt2IncChargeableTaxSplRates.Text = txtSpecialRateIncome.Text;
                txtHPIncome.Text = Conversions.ToString(0);
                txtProfitGains.Text = Conversions.ToString(0);
                txtTISTCG15Per.Text = Conversions.ToString(0);
                txtTISTCG30Per.Text = Conversions.ToString(0);
                txtTISTCGDTAA.Text = Conversions.ToString(0);
                txtTISTCGApp.Text = Conversions.ToString(0);
                txtTILTCG10Per.Text = Conversions.ToString(0);
                txtTILTCG20Per.Text = Conversions.ToString(0);
                txtTILTCGDTAA.Text = Conversions.ToString(0);
                txtIncomFromOtherSources.Text = Conversions.ToString(0);
                txtCurrentYearLoss.Text = Conversions.ToString(0);
                txtSpecialRateIncome.Text = Conversions.ToString(0);
                txtAnonymousDonations.Text = Conversions.ToString(0);
                txtIncCharge115BBI.Text = Conversions.ToString(0);
                txtAggregateBTI17.Text = Conversions.ToString(0);
            }
            else
            {
                txtBt2IncomeFromHP.Text = Conversions.ToString(0);
                txtt2ProfBusGain.Text = Conversions.ToString(0);
                txtT2STCG15Per.Text = Conversions.ToString(0);
                txtT2STCG30Per.Text = Conversions.ToString(0);
                txtT2STCGDTAA.Text = Conversions.ToString(0);
                txtT2STCGApp.Text = Conversions.ToString(0);
                txtT2LTCG10Per.Text = Conversions.ToString(0);
                txtT2LTCG20Per.Text = Conversions.ToString(0);
                txtT2LTCGDTAA.Text = Conversions.ToString(0);
                txtT2OS.Text = Conversions.ToString(0);
                txtt2CurrentYearLoss.Text = Conversions.ToString(0);
                txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(0);
                txtt2IncChrgbleMaxMarginalRates.Text = Conversions.ToString(0);
            }
        }

        #endregion

        #region Entries To BT13

        private void ListExemptionClaimed(string strSection)
        {
            cboSecExemptionClaimed.Items.Clear();
            switch (strSection ?? "")
            {
                case "139-4A":
                    {
                        cboSecExemptionClaimed.Items.Add("11:Section 11");
                        break;
                    }

                case "139-4B":
                    {
                        cboSecExemptionClaimed.Items.Add("13A:Section 13A");
                        cboSecExemptionClaimed.Items.Add("13B:Section 13B");
                        break;
                    }

                case "139-4C":
                    {
                        cboSecExemptionClaimed.Items.Add("21:Section(10(21))");
                        cboSecExemptionClaimed.Items.Add("22B:Section 10(22B)");
                        cboSecExemptionClaimed.Items.Add("23A:Section 10(23A)");
                        cboSecExemptionClaimed.Items.Add("23B:Section 10(23B)");
                        cboSecExemptionClaimed.Items.Add("23CIIIAB:Section 10(23C)(iiiab)");
                        cboSecExemptionClaimed.Items.Add("23CIIIAC:Section 10(23C)(iiiac)");
                        cboSecExemptionClaimed.Items.Add("23CIIIAD:Section 10(23C)(iiiad)");
                        cboSecExemptionClaimed.Items.Add("23CIIIAE:Section 10(23C)(iiiae)");
                        cboSecExemptionClaimed.Items.Add("23CIV:Section 10(23C)(iv)");
                        cboSecExemptionClaimed.Items.Add("23CV:Section 10(23C)(v)");
                        cboSecExemptionClaimed.Items.Add("23CVI:Section 10(23C)(vi)");
                        cboSecExemptionClaimed.Items.Add("23CVIA:Section 10(23C)(via)");
                        cboSecExemptionClaimed.Items.Add("23D:Section 10(23D)");
                        cboSecExemptionClaimed.Items.Add("23DA:Section 10(23DA)");
                        cboSecExemptionClaimed.Items.Add("23FB:Section 10(23FB)");
                        cboSecExemptionClaimed.Items.Add("24:Section(10(24))");
                        cboSecExemptionClaimed.Items.Add("26:Section(10(46))");
                        cboSecExemptionClaimed.Items.Add("47:Section(10(47))");
                        cboSecExemptionClaimed.Items.Add("23AAA:Section 10((23AAA)");
                        cboSecExemptionClaimed.Items.Add("23EC:Section 10(23EC)");
                        cboSecExemptionClaimed.Items.Add("23ED:Section 10(23ED)");
                        cboSecExemptionClaimed.Items.Add("23EE:Section 10(23EE)");
                        cboSecExemptionClaimed.Items.Add("29A:Section 10(29A)");
                        break;
                    }

                case "139-4D":
                    {
                        cboSecExemptionClaimed.Items.Add("2135I:Section 10(21) read with section 35(1)");
                        break;
                    }
            }
        }

        #endregion
    }
}
