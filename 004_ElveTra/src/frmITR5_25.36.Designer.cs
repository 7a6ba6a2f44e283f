using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void Fill_VIA_80Details()
        {
            int j = 0;
            int k = 0;
            long ll = 0;
            TPITRMod1.strsql = "select Deduction,DedGrossAmt,DeductibleAmt,DedOtherInfo from Deduction where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            short i, 
            loopTo = (short)(dt.Rows.Count - 1);
            for (i = 0; i <= loopTo; i++)
            {
                if (j >= sprDeduction_Sheet1.RowCount)
                    sprDeduction_Sheet1.RowCount += 1;
                if (Operators.CompareString(dt.Rows[i]["Deduction"].ToString().Split('-').ElementAt(0).Trim(), "80P", false) == 0)
                {
                    if (k >= spr80P_Sheet1.RowCount)
                        spr80P_Sheet1.RowCount += 1;

                    spr80P_Sheet1.Cells[k, 0].Text = dt.Rows[i]["DedOtherInfo"].ToString();
                    spr80P_Sheet1.Cells[k, 1].Value = Fill80PBussCode(Conversions.ToString(spr80P_Sheet1.Cells[k, 0].Value));
                    spr80P_Sheet1.Cells[k, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductibleAmt"].ToString()));
                    spr80P_Sheet1.Cells[k, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductibleAmt"].ToString()));
                    k += 1;
                    ll = (long)Math.Round(ll + Conversion.Val(Conversion.Val(dt.Rows[i]["DeductibleAmt"].ToString())));
                }
                else
                {
                    sprDeduction_Sheet1.Cells[j, 0].Text = dt.Rows[i]["Deduction"].ToString().Split('-').ElementAt(0).Trim();
                    sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DedGrossAmt"].ToString()));
                    sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductibleAmt"].ToString()));
                    j += 1;
                }
            }

            if (ll != 0L)
            {
                sprDeduction_Sheet1.Cells[j, 0].Text = "80P";
                sprDeduction_Sheet1.Cells[j, 1].Text = Conversions.ToString(ll);
                sprDeduction_Sheet1.Cells[j, 2].Text = Conversions.ToString(ll);
            }
            sprDeduction_Change(null, null);
            spr80P_Change(null, null);

            // Check if summation of diduction allowable is not greater than the calculated deductible amount from back end.

            if (dtTaxDetails.Rows.Count > 0 && Conversion.Val(txtTotalDeductionAllowable.Text) > Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString()))
            {
                double finalvalue = Conversion.Val(dtTaxDetails.Rows[0]["DeductibleAmtTotal"].ToString());

                var loopTo1 = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
                for (j = 0; j <= loopTo1; j++)
                {
                    // Check if the deduction allowable amount for the current row is greater than or equal to the total available amount
                    // If so, set that cell's value to the total available amount and set the total available amount to zero.
                    object argindex = 2;
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[j, checked((int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(argindex))))].Value)) >= finalvalue & finalvalue >= 0d)
                    {
                        object argindex1 = 2;
                        sprDeduction_Sheet1.Cells[j, checked((int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(argindex1))))].Value = finalvalue;
                        finalvalue = 0d;
                    }
                    else
                    {
                        // Otherwise, subtract the deduction allowable amount of the current row from the total available amount.
                        object argindex2 = 2;
                        finalvalue = finalvalue - Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[j, checked((int)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(argindex2))))].Value));
                    }
                }
            }

            sprDeduction_Change(null, null);

            // Sec 80IA
            TPITRMod1.strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY.ToString() + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtInfraStructure"].ToString()));
                txtPOWER.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtPower"].ToString()));
            }

            // SEC 80 IB
            TPITRMod1.strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY.ToString() + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtJammuKashmir"].ToString()));
                txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtMineralOil"].ToString()));
                txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtHouseProjects"].ToString()));
                txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtPackaging"].ToString()));
                txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AmtChainFacility"].ToString()));
            }

            // sec80IC

            TPITRMod1.strsql = "select * from DeductionSec80IC where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo2 = checked(dt.Rows.Count - 1);
            for (j = 0; j <= loopTo2; j++)
            {
                string argExpression = dt.Rows[j]["SrNo"].ToString();
                switch (argExpression)
                {
                    case "0":
                        {
                            txtINDSTRL_SIKKIM.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "1":
                        {
                            txtINDSRTL_HP.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "2":
                        {
                            txtINDSRTL_UTTARANCHAL.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "4":
                        {
                            txtINDSRTL_ASSAM.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "5":
                        {
                            txtINDSRTL_ARUNPRADESH.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "6":
                        {
                            txtINDSRTL_MANIPUR.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "7":
                        {
                            txtINDSRTL_MIZORAM.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "8":
                        {
                            txtINDSRTL_MEGHALAYA.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "9":
                        {
                            txtINDSRTL_NAGALND.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }

                    case "10":
                        {
                            txtINDSRTL_TRIPURA.Text = dt.Rows[j]["DeductionAmt"].ToString();
                            break;
                        }
                }
            }

            dt.Dispose();
        }

        private void FillDeduction_80GGC_80IAC_80LA()
        {
            // Sec80GGC
            DataTable dt = new DataTable();
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            var loopTo = checked(dt.Rows.Count - 1);
            i = 0;
            while (i <= loopTo)
            {
                if (i >= checked(spr80GGC_Sheet1.RowCount - 1))
                    spr80GGC_Sheet1.RowCount += 1;

                spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
                i += 1;
            }

            spr80GGC_Change(null, null);

            // Deduction80IAC
            TPITRMod1.strsql = "select * from Details80IAC where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            int count;
            if (dt.Rows.Count > 0)
            {
                short loopTo1 = (short)(dt.Rows.Count - 1);
                for (count = 0; count <= loopTo1; count++)
                {
                    if (count >= checked(sprSch80IAC_Sheet1.RowCount - 1))
                        sprSch80IAC_Sheet1.RowCount += 1;

                    sprSch80IAC_Sheet1.Cells[count, 0].Text = dt.Rows[count]["DateIncorporation"].ToString();
                    sprSch80IAC_Sheet1.Cells[count, 1].Text = dt.Rows[count]["NatureofBuss"].ToString();
                    sprSch80IAC_Sheet1.Cells[count, 2].Text = dt.Rows[count]["CertificateNo"].ToString();
                    sprSch80IAC_Sheet1.Cells[count, 3].Text = dt.Rows[count]["FirstAY"].ToString();
                    sprSch80IAC_Sheet1.Cells[count, 4].Text = dt.Rows[count]["DeductionAmt"].ToString();
                }
            }

            // Deduction80LA
            TPITRMod1.strsql = "select * from Details80LA where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                short loopTo2 = (short)(dt.Rows.Count - 1);
                for (count = 0; count <= loopTo2; count++)
                {
                    if (count >= checked(sprsch80LA_Sheet1.RowCount - 1))
                        sprsch80LA_Sheet1.RowCount += 1;

                    sprsch80LA_Sheet1.Cells[count, 0].Text = dt.Rows[count]["Typeofentity"].ToString();
                    sprsch80LA_Sheet1.Cells[count, 1].Text = dt.Rows[count]["TypeofIncome"].ToString();
                    sprsch80LA_Sheet1.Cells[count, 2].Text = dt.Rows[count]["AuthoReigistration"].ToString();
                    sprsch80LA_Sheet1.Cells[count, 3].Text = dt.Rows[count]["DateofRegist"].ToString();
                    sprsch80LA_Sheet1.Cells[count, 4].Text = dt.Rows[count]["RegistrationNo"].ToString();
                    sprsch80LA_Sheet1.Cells[count, 5].Text = dt.Rows[count]["FirstAY"].ToString();
                    sprsch80LA_Sheet1.Cells[count, 6].Text = dt.Rows[count]["DeductionAmt"].ToString();
                }
            }

            sprsch80LA_Change(null, null);
            dt.Dispose();

        }
        private string Fill80PBussCode(string strP)

        {
            switch (strP)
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
    }
}
