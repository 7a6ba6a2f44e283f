using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        #region Business routines
        private void FillBSPLDetails(string strBSPLDetails, string strComName, string strTag, string strAccountType = "")
        {
            if (Operators.CompareString(strAccountType, "", false) == 0)
            {
                TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='" + strBSPLDetails.ToString().Replace("'", "''") + "' and AccountType<>'IASPL' and Businessname in (select BusinessName from " + strComName + " where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";
            }
            else
            {
                TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='" + strBSPLDetails.ToString().Replace("'", "''") + "' and AccountType='IASPL'";
            }
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            switch (strTag)
            {
                case "BS_OthReserve":
                    {
                        int loopTo = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtBS_OthReserve.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtBS_OthReserve.Rows.Add(dr);
                        }
                        break;
                    }

                case "PL_TR_OOR":
                    {
                        int loopTo1 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo1; i++)
                        {
                            DataRow dr = dtPL_TR_OOR.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPL_TR_OOR.Rows.Add(dr);
                        }
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        int loopTo2 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo2; i++)
                        {
                            DataRow dr = dtPL_TR_ODE.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPL_TR_ODE.Rows.Add(dr);
                        }
                        break;
                    }

                case "PL_AOI":
                    {
                        int loopTo3 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo3; i++)
                        {
                            DataRow dr = dtPL_AOI.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPL_AOI.Rows.Add(dr);
                        }
                        break;
                    }

                case "PL_OthEx":
                    {
                        int loopTo4 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo4; i++)
                        {
                            DataRow dr = dtPL_OthEx.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPL_OthEx.Rows.Add(dr);
                        }
                        break;
                    }

                case "PL_BadD":
                    {
                        int loopTo5 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo5; i++)
                        {
                            DataRow dr = dtPL_BadD.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPL_BadD.Rows.Add(dr);
                        }
                        break;
                    }

                case "PLIAS_TR_OOR":
                    {
                        int loopTo6 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo6; i++)
                        {
                            DataRow dr = dtPLIAS_TR_OOR.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPLIAS_TR_OOR.Rows.Add(dr);
                        }
                        break;
                    }

                case "PLIAS_TR_ODE":
                    {
                        int loopTo7 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo7; i++)
                        {
                            DataRow dr = dtPLIAS_TR_ODE.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPLIAS_TR_ODE.Rows.Add(dr);
                        }
                        break;
                    }

                case "PLIAS_AOI":
                    {
                        int loopTo8 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo8; i++)
                        {
                            DataRow dr = dtPLIAS_AOI.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPLIAS_AOI.Rows.Add(dr);
                        }
                        break;
                    }

                case "PLIAS_OthEx":
                    {
                        int loopTo9 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo9; i++)
                        {
                            DataRow dr = dtPLIAS_OthEx.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPLIAS_OthEx.Rows.Add(dr);
                        }
                        break;
                    }

                case "PLIAS_BadD":
                    {
                        int loopTo10 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo10; i++)
                        {
                            DataRow dr = dtPLIAS_BadD.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPLIAS_BadD.Rows.Add(dr);
                        }
                        break;
                    }

                case "PLIAS_ItemsNotRecls":
                    {
                        int loopTo11 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo11; i++)
                        {
                            DataRow dr = dtPLIAS_ItemsNotRecls.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPLIAS_ItemsNotRecls.Rows.Add(dr);
                        }
                        break;
                    }

                case "PLIAS_ItemsRecls":
                    {
                        int loopTo12 = dt.Rows.Count - 1;
                        for (int i = 0; i <= loopTo12; i++)
                        {
                            DataRow dr = dtPLIAS_ItemsRecls.NewRow();
                            dr["AssesseeNo"] = (object)TPITRMod1.intAssesseeNo;
                            dr["AY"] = (object)TPITRMod1.strAY;
                            dr["Description"] = (object)strTag;
                            dr["Col1"] = (object)dt.Rows[i]["Discription"].ToString();
                            dr["Col2"] = (object)Conversion.Val(dt.Rows[i]["Amount"].ToString());
                            dr["ITRType"] = (object)"ITR-6";
                            dtPLIAS_ItemsRecls.Rows.Add(dr);
                        }
                        break;
                    }
            }
        }

        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            double dblAmtSTCG = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 5].Value));
            if (dblAmtSTCG > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value)))
            {
                dblAmtSTCG -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value));
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = (object)dblAmtSTCG;
                dblAmtSTCG = 0d;
            }

            if (dblAmtSTCG > 0d)
            {
                if (dblAmtSTCG > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value)))
                {
                    dblAmtSTCG -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = (object)dblAmtSTCG;
                    dblAmtSTCG = 0d;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (object)0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = (object)0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = (object)0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = (object)0;
            }

            if (dblAmtSTCG > 0d)
            {
                if (dblAmtSTCG > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value)))
                {
                    dblAmtSTCG -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = (object)dblAmtSTCG;
                    dblAmtSTCG = 0d;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = (object)0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = (object)0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (object)0;
            }

            if (dblAmtSTCG > 0d)
            {
                if (dblAmtSTCG > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value)))
                {
                    dblAmtSTCG -= Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value));
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = (object)dblAmtSTCG;
                    dblAmtSTCG = 0d;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = (object)0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (object)0;
            }

            if (dblAmtSTCG > 0d)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (object)dblAmtSTCG;
                dblAmtSTCG = 0d;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = (object)0;
            }
        }

        #endregion
    }
}
