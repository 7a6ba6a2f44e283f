#region

using System;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;

#endregion

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        #region CHAPTER VIA INCOME DEDUCTIONS

        private void Fill_VIA_80Details()
        {

            int irw = default;
            int j = default;
            long l80 = 0;
            TPITRMod1.strsql = "select Deduction,DedGrossAmt,DeductibleAmt," + "DedOtherInfo from Deduction where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            var dt = Connect.GetTable(TPITRMod1.strsql);
            checked
            {
                var loopTo = dt.Rows.Count - 1;
                for (int k = 0; k <= loopTo; k++)
                {
                    if (irw >= sprDeduction_Sheet1.RowCount)
                        sprDeduction_Sheet1.RowCount += 1;
                    switch (Strings.Trim(dt.Rows[k]["Deduction"].ToString().Split('-').ElementAt(0)) ?? "")
                    {
                        case "80P":
                            {
                                if (j >= spr80P_Sheet1.RowCount)
                                    spr80P_Sheet1.RowCount += 1;
                                spr80P_Sheet1.Cells[j, 0].Text = dt.Rows[k]["DedOtherInfo"].ToString();
                                spr80P_Sheet1.Cells[j, 1].Value = Fill80PBussCode(Conversions.ToString(spr80P_Sheet1.Cells[j, 0].Value));
                                spr80P_Sheet1.Cells[j, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[k]["DeductibleAmt"].ToString()));
                                spr80P_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[k]["DeductibleAmt"].ToString()));
                                j += 1;
                                l80 = (long)Math.Round(l80 + Conversion.Val(Conversion.Val(dt.Rows[k]["DeductibleAmt"].ToString())));
                                break;
                            }

                        default:
                            {
                                sprDeduction_Sheet1.Cells[irw, 0].Text = Strings.Trim(dt.Rows[k]["Deduction"].ToString().Split('-').ElementAt(0));
                                sprDeduction_Sheet1.Cells[irw, 1].Text = Conversions.ToString(Conversion.Val(dt.Rows[k]["DedGrossAmt"].ToString()));
                                sprDeduction_Sheet1.Cells[irw, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[k]["DeductibleAmt"].ToString()));
                                irw += 1;
                                break;
                            }
                    }
                }

                if (l80 != 0)
                {
                    sprDeduction_Sheet1.Cells[irw, 0].Text = "80P";
                    sprDeduction_Sheet1.Cells[irw, 1].Text = Conversions.ToString(l80);
                    sprDeduction_Sheet1.Cells[irw, 2].Text = Conversions.ToString(l80);
                }

                sprDeduction_Change(null, null);
                spr80P_Change(null, null);
                if (dtTaxDetails.Rows.Count > 0 && Conversion.Val(txtTotalDeductionAllowable.Text) > Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString()))
                {
                    double TotalVIA = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());
                    var loopTo1 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
                    for (irw = 0; irw <= loopTo1; irw++)
                    {
                        if (Conversion.Val(sprDeduction_Sheet1.Cells[irw, 2].Value) >= TotalVIA & TotalVIA >= 0)
                        {
                            sprDeduction_Sheet1.Cells[irw, 2].Value = TotalVIA;
                            TotalVIA = 0;
                        }
                        else
                            TotalVIA -= Conversion.Val(sprDeduction_Sheet1.Cells[irw, 2].Value);
                    }
                }

                sprDeduction_Change(null, null);

                // NOW OTHER 80 DEDUCTIONS
                TPITRMod1.strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                dt = new System.Data.DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                if (dt.Rows.Count > 0)
                {
                    txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtInfraStructure"].ToString()));
                    txtPOWER.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtPower"].ToString()));
                }

                TPITRMod1.strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                dt = new System.Data.DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                if (dt.Rows.Count > 0)
                {
                    txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtJammuKashmir"].ToString()));
                    txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtMineralOil"].ToString()));
                    txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtHouseProjects"].ToString()));
                    txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtPackaging"].ToString()));
                    txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtChainFacility"].ToString()));
                }

                TPITRMod1.strsql = "select * from DeductionSec80IC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
                dt = new System.Data.DataTable();
                dt = Connect.GetTable(TPITRMod1.strsql);
                var loopTo2 = dt.Rows.Count - 1;
                for (int k = 0; k <= loopTo2; k++)
                {
                    switch (dt.Rows[k]["SrNo"].ToString() ?? "")
                    {
                        case "0":
                            {
                                txtINDSTRL_SIKKIM.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "1":
                            {
                                txtINDSRTL_HP.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "2":
                            {
                                txtINDSRTL_UTTARANCHAL.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "4":
                            {
                                txtINDSRTL_ASSAM.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "5":
                            {
                                txtINDSRTL_ARUNPRADESH.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "6":
                            {
                                txtINDSRTL_MANIPUR.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "7":
                            {
                                txtINDSRTL_MIZORAM.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "8":
                            {
                                txtINDSRTL_MEGHALAYA.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "9":
                            {
                                txtINDSRTL_NAGALND.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }

                        case "10":
                            {
                                txtINDSRTL_TRIPURA.Text = dt.Rows[k]["DeductionAmt"].ToString();
                                break;
                            }
                    }
                }

                dt.Dispose();
            }
        }

        private void FillDeduction_80GGC_80IAC_80LA()
        {

            var dt = new System.Data.DataTable();
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dt = new System.Data.DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            checked
            {
                var loopTo = dt.Rows.Count - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    if (i >= spr80GGC_Sheet1.RowCount - 1)
                        spr80GGC_Sheet1.RowCount += 1;
                    spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
                    spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
                    spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
                    spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
                    spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
                    spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
                    spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
                }

                spr80GGC_Change(null, null);
                TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
                dt = Connect.GetTable(TPITRMod1.strsql);
                if (dt.Rows.Count > 0)
                {
                    var loopTo1 = (short)(dt.Rows.Count - 1);
                    for (short k = 0; k <= loopTo1; k++)
                    {
                        if (k >= (sprSch80IAC_Sheet1.RowCount - 1))
                            sprSch80IAC_Sheet1.RowCount += 1;
                        sprSch80IAC_Sheet1.Cells[k, 0].Text = dt.Rows[k]["DateIncorporation"].ToString();
                        sprSch80IAC_Sheet1.Cells[k, 1].Text = dt.Rows[k]["NatureofBuss"].ToString();
                        sprSch80IAC_Sheet1.Cells[k, 2].Text = dt.Rows[k]["CertificateNo"].ToString();
                        sprSch80IAC_Sheet1.Cells[k, 3].Text = dt.Rows[k]["FirstAY"].ToString();
                        sprSch80IAC_Sheet1.Cells[k, 4].Text = dt.Rows[k]["DeductionAmt"].ToString();
                    }
                }

                TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
                dt = Connect.GetTable(TPITRMod1.strsql);
                if (dt.Rows.Count > 0)
                {
                    var loopTo2 = (short)(dt.Rows.Count - 1);
                    for (short k = 0; k <= loopTo2; k++)
                    {
                        if (k >= (sprsch80LA_Sheet1.RowCount - 1))
                            sprsch80LA_Sheet1.RowCount += 1;
                        sprsch80LA_Sheet1.Cells[k, 0].Text = dt.Rows[k]["Typeofentity"].ToString();
                        sprsch80LA_Sheet1.Cells[k, 1].Text = dt.Rows[k]["TypeofIncome"].ToString();
                        sprsch80LA_Sheet1.Cells[k, 2].Text = dt.Rows[k]["AuthoReigistration"].ToString();
                        sprsch80LA_Sheet1.Cells[k, 3].Text = dt.Rows[k]["DateofRegist"].ToString();
                        sprsch80LA_Sheet1.Cells[k, 4].Text = dt.Rows[k]["RegistrationNo"].ToString();
                        sprsch80LA_Sheet1.Cells[k, 5].Text = dt.Rows[k]["FirstAY"].ToString();
                        sprsch80LA_Sheet1.Cells[k, 6].Text = dt.Rows[k]["DeductionAmt"].ToString();
                    }
                }

                sprsch80LA_Change(null, null);
                dt.Dispose();
            }
        }

        private string Fill80PBussCode(string strP)
        {

            switch (strP ?? "")
            {
                case "Sec80P2ai":
                    {
                        strP = "23001";
                        break;
                    }

                case "Sec80P2aii":
                    {
                        strP = "23002";
                        break;
                    }

                case "Sec80P2aiii":
                    {
                        strP = "23003";
                        break;
                    }

                case "Sec80P2aiv":
                    {
                        strP = "23004";
                        break;
                    }

                case "Sec80P2av":
                    {
                        strP = "23005";
                        break;
                    }

                case "Sec80P2avi":
                    {
                        strP = "23006";
                        break;
                    }

                case "Sec80P2avii":
                    {
                        strP = "23007";
                        break;
                    }

                case "Sec80P2b":
                    {
                        strP = "23008";
                        break;
                    }

                case "Sec80P2ci":
                    {
                        strP = "23009";
                        break;
                    }

                case "Sec80P2cii":
                    {
                        strP = "23010";
                        break;
                    }

                case "Sec80P2d":
                    {
                        strP = "23011";
                        break;
                    }

                case "Sec80P2e":
                    {
                        strP = "23012";
                        break;
                    }

                case "Sec80P2f":
                    {
                        strP = "23013";
                        break;
                    }
            }

            return strP;
        }
        #endregion
    }
}
