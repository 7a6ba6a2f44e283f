using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            sprITRDetails_Change(null, null);
            switch (ITRDetailsTag)
            {
                case "LTCG_Improve":
                    {
                        int i;
                        int loopTo = sprLTCGLand_Sheet1.ColumnCount - 1;
                        for (i = 4; i <= loopTo; i++)
                        {
                            double dblAmt = 0d;
                            int j;
                            int loopTo1 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (j = 0; j <= loopTo1; j++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, i - 3, false))
                                    dblAmt += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 3].Value);
                            }

                            sprLTCGLand_Sheet1.Cells[8, i].Value = dblAmt;
                        }

                        dtLTCG_Improve.Clear();
                        int idx;
                        int loopTo2 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        System.Data.DataRow dr;
                        for (idx = 0; idx <= loopTo2; idx++)
                        {
                            dr = dtLTCG_Improve.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[idx, 0].Value);
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[idx, 1].Value);
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[idx, 2].Text;
                            dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[idx, 3].Value);
                            dr["ITRType"] = "ITR-2";
                            dtLTCG_Improve.Rows.Add(dr);
                        }

                        sprLTCGLand_Change(null, null);
                        break;
                    }
                case "LTCG_Land":
                    {
                        dtLTCG_Land.Clear();
                        System.Data.DataRow dr;
                        int loopTo3 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo3; i++)
                        {
                            dr = dtLTCG_Land.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            dr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dr["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            dr["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            dr["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            dr["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            dr["ITRType"] = "ITR-6";
                            dtLTCG_Land.Rows.Add(dr);
                        }

                        break;
                    }
                case "STCG_2a":
                    {
                        sprSTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value)));
                        dtSTCG_2a.Clear();
                        System.Data.DataRow dr;
                        int loopTo4 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo4; i++)
                        {
                            dr = dtSTCG_2a.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            dr["ITRType"] = "ITR-3";
                            dtSTCG_2a.Rows.Add(dr);
                        }

                        sprSTCG_Change(null, null);
                        break;
                    }
                case "LTCG_2a":
                    {
                        sprLTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value)));
                        dtLTCG_2a.Clear();
                        System.Data.DataRow dr;
                        int loopTo5 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo5; i++)
                        {
                            dr = dtLTCG_2a.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            dr["ITRType"] = "ITR-3";
                            dtLTCG_2a.Rows.Add(dr);
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }
                case "LTCG_2dDed":
                    {
                        sprLTCG_Sheet1.Cells[4, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }
                case "LTCG_3dDed":
                    {
                        sprLTCG_Sheet1.Cells[14, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }
                case "LTCG_4dDed":
                    {
                        sprLTCG_Sheet1.Cells[24, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }
                case "LTCG_5eDed":
                    {
                        sprLTCG_Sheet1.Cells[39, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }
                case "LTCG_6bDed":
                    {
                        sprLTCG_Sheet1.Cells[43, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }
                case "LTCG_7dDed":
                    {
                        sprLTCG_Sheet1.Cells[58, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }
                case "LTCG_8eDed":
                    {
                        sprLTCG_Sheet1.Cells[73, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        break;
                    }
                case "LTCG_9dDed":
                    {
                        sprLTCG_Sheet1.Cells[88, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        dtLTCG_9dDed.Clear();
                        System.Data.DataRow dr;
                        int loopTo6 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo6; i++)
                        {
                            dr = dtLTCG_9dDed.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtLTCG_9dDed.Rows.Add(dr);
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }
                case "LTCG_DeemedInc":
                    {
                        sprLTCG_Sheet1.Cells[91, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtLTCG_DeemedInc.Clear();
                        System.Data.DataRow dr;
                        int loopTo7 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo7; i++)
                        {
                            dr = dtLTCG_DeemedInc.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            dr["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            dr["ITRType"] = "ITR-6";
                            dtLTCG_DeemedInc.Rows.Add(dr);
                        }

                        break;
                    }
                case "LTCG_DTAA":
                    {
                        break;
                    }
                case "LTCG_LandDed":
                    {
                        int col;
                        int loopTo8 = sprLTCGLand_Sheet1.ColumnCount - 1;
                        for (col = 4; col <= loopTo8; col++)
                        {
                            var bt = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double dblAmt = 0d;
                            int j;
                            int loopTo9 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (j = 0; j <= loopTo9; j++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[j, 0].Value, col - 3, false))
                                    dblAmt += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            }

                            if (dblAmt == 0d)
                            {
                                bt.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[12, col].CellType = bt;
                                sprLTCGLand_Sheet1.Cells[12, col].Value = 0;
                            }
                            else
                            {
                                bt.Text = Conversions.ToString(dblAmt);
                                sprLTCGLand_Sheet1.Cells[12, col].CellType = bt;
                                sprLTCGLand_Sheet1.Cells[12, col].Value = dblAmt;
                            }
                        }

                        dtLTCG_LandDed.Clear();
                        System.Data.DataRow dr;
                        int loopTo10 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo10; i++)
                        {
                            dr = dtLTCG_LandDed.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            dr["ITRType"] = "ITR-6";
                            dtLTCG_LandDed.Rows.Add(dr);
                        }

                        sprLTCGLand_Change(null, null);
                        break;
                    }
                case "STCG_DeemedCG":
                    {
                        sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtSTCG_DeemedCG.Clear();
                        System.Data.DataRow dr;
                        int loopTo11 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo11; i++)
                        {
                            dr = dtSTCG_DeemedCG.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            dr["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            dr["ITRType"] = "ITR-6";
                            dtSTCG_DeemedCG.Rows.Add(dr);
                        }

                        break;
                    }
                case "STCG_6FDed":
                    {
                        sprSTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtSTCG_6FDed.Clear();
                        System.Data.DataRow dr;
                        int loopTo12 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo12; i++)
                        {
                            dr = dtSTCG_6FDed.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtSTCG_6FDed.Rows.Add(dr);
                        }

                        break;
                    }
                case "STCG_Land":
                    {
                        dtSTCG_Land.Clear();
                        System.Data.DataRow dr;
                        int loopTo13 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo13; i++)
                        {
                            dr = dtSTCG_Land.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            dr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dr["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            dr["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            dr["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            dr["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            dr["ITRType"] = "ITR-6";
                            dtSTCG_Land.Rows.Add(dr);
                        }

                        break;
                    }
                case "STCG_LandDed":
                    {
                        int col;
                        int loopTo14 = sprSTCGLand_Sheet1.ColumnCount - 1;
                        for (col = 4; col <= loopTo14; col++)
                        {
                            var bt = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double dblAmt = 0d;
                            int j;
                            int loopTo15 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (j = 0; j <= loopTo15; j++)
                            {
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[j, 0].Value) == col - 3)
                                    dblAmt += Conversion.Val(sprITRDetails_Sheet1.Cells[j, 2].Value);
                            }

                            if (dblAmt == 0d)
                            {
                                bt.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, col].CellType = bt;
                                sprSTCGLand_Sheet1.Cells[11, col].Value = 0;
                            }
                            else
                            {
                                bt.Text = Conversions.ToString(dblAmt);
                                sprSTCGLand_Sheet1.Cells[11, col].CellType = bt;
                                sprSTCGLand_Sheet1.Cells[11, col].Value = dblAmt;
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        int loopTo16 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        System.Data.DataRow dr;
                        for (i = 0; i <= loopTo16; i++)
                        {
                            dr = dtSTCG_LandDed.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            dr["ITRType"] = "ITR-6";
                            dtSTCG_LandDed.Rows.Add(dr);
                        }

                        sprSTCGLand_Change(null, null);
                        break;
                    }
                case "BS_OthReserve":
                    {
                        sprBalanceSheet_Sheet1.Cells[14, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBS_OthReserve.Clear();
                        System.Data.DataRow dr;
                        int loopTo17 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo17; i++)
                        {
                            dr = dtBS_OthReserve.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtBS_OthReserve.Rows.Add(dr);
                        }

                        break;
                    }
                case "PL_TR_OOR":
                    {
                        sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_OOR.Clear();
                        System.Data.DataRow dr;
                        int loopTo18 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo18; i++)
                        {
                            dr = dtPL_TR_OOR.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPL_TR_OOR.Rows.Add(dr);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }
                case "PLIAS_TR_OOR":
                    {
                        spr_Trading_Ind_Sheet1.Cells[4, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_TR_OOR.Clear();
                        System.Data.DataRow dr;
                        int loopTo19 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo19; i++)
                        {
                            dr = dtPLIAS_TR_OOR.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_TR_OOR.Rows.Add(dr);
                        }

                        spr_Trading_Ind_Change(null, null);
                        break;
                    }
                case "PL_TR_ODE":
                    {
                        sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_ODE.Clear();
                        System.Data.DataRow dr;
                        int loopTo20 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo20; i++)
                        {
                            dr = dtPL_TR_ODE.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPL_TR_ODE.Rows.Add(dr);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }
                case "PLIAS_TR_ODE":
                    {
                        spr_Trading_Ind_Sheet1.Cells[25, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_TR_ODE.Clear();
                        System.Data.DataRow dr;
                        int loopTo21 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo21; i++)
                        {
                            dr = dtPLIAS_TR_ODE.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_TR_ODE.Rows.Add(dr);
                        }

                        spr_Trading_Ind_Change(null, null);
                        break;
                    }
                case "PL_AOI":
                    {
                        sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_AOI.Clear();
                        System.Data.DataRow dr;
                        int loopTo22 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo22; i++)
                        {
                            dr = dtPL_AOI.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPL_AOI.Rows.Add(dr);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }
                case "PLIAS_AOI":
                    {
                        sprIndPL_Sheet1.Cells[12, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_AOI.Clear();
                        System.Data.DataRow dr;
                        int loopTo23 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo23; i++)
                        {
                            dr = dtPLIAS_AOI.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_AOI.Rows.Add(dr);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }
                case "PL_OthEx":
                    {
                        sprPLAccount_Sheet1.Cells[82, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthEx.Clear();
                        System.Data.DataRow dr;
                        int loopTo24 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo24; i++)
                        {
                            dr = dtPL_OthEx.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPL_OthEx.Rows.Add(dr);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }
                case "PLIAS_OthEx":
                    {
                        sprIndPL_Sheet1.Cells[82, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_OthEx.Clear();
                        System.Data.DataRow dr;
                        int loopTo25 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo25; i++)
                        {
                            dr = dtPLIAS_OthEx.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_OthEx.Rows.Add(dr);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }
                case "PL_BadD":
                    {
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_BadD.Clear();
                        System.Data.DataRow dr;
                        int loopTo26 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo26; i++)
                        {
                            dr = dtPL_BadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPL_BadD.Rows.Add(dr);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }
                case "PLIAS_BadD":
                    {
                        sprIndPL_Sheet1.Cells[83, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_BadD.Clear();
                        System.Data.DataRow dr;
                        int loopTo27 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo27; i++)
                        {
                            dr = dtPLIAS_BadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_BadD.Rows.Add(dr);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }
                case "PL_OthBadD":
                    {
                        sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthBadD.Clear();
                        System.Data.DataRow dr;
                        int loopTo28 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo28; i++)
                        {
                            dr = dtPL_OthBadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            dr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dr["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            dr["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            dr["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            dr["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            dr["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Value);
                            dr["ITRType"] = "ITR-6";
                            dtPL_OthBadD.Rows.Add(dr);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }
                case "PLIAS_OthBadD":
                    {
                        sprIndPL_Sheet1.Cells[84, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_OthBadD.Clear();
                        System.Data.DataRow dr;
                        int loopTo29 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo29; i++)
                        {
                            dr = dtPLIAS_OthBadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            dr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dr["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            dr["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            dr["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            dr["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            dr["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_OthBadD.Rows.Add(dr);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }
                case "PL_44AE":
                    {
                        sprPLAccount_Sheet1.Cells[109, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_44AE.Clear();
                        System.Data.DataRow dr;
                        int loopTo30 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo30; i++)
                        {
                            dr = dtPL_44AE.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            dr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dr["ITRType"] = "ITR-6";
                            dtPL_44AE.Rows.Add(dr);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }
                case "PLIAS_44AE":
                    {
                        sprIndPL_Sheet1.Cells[127, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_44AE.Clear();
                        System.Data.DataRow dr;
                        int loopTo31 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo31; i++)
                        {
                            dr = dtPLIAS_44AE.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            dr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_44AE.Rows.Add(dr);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }
                case "PLIAS_ItemsNotRecls":
                    {
                        sprIndPL_Sheet1.Cells[115, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_ItemsNotRecls.Clear();
                        System.Data.DataRow dr;
                        int loopTo32 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo32; i++)
                        {
                            dr = dtPLIAS_ItemsNotRecls.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_ItemsNotRecls.Rows.Add(dr);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }
                case "PLIAS_ItemsRecls":
                    {
                        sprIndPL_Sheet1.Cells[123, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_ItemsRecls.Clear();
                        System.Data.DataRow dr;
                        int loopTo33 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo33; i++)
                        {
                            dr = dtPLIAS_ItemsRecls.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_ItemsRecls.Rows.Add(dr);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }
                case "BP_Exempt":
                    {
                        sprSchBP_Sheet1.Cells[29, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_Exempt.Clear();
                        System.Data.DataRow dr;
                        int loopTo34 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo34; i++)
                        {
                            dr = dtBP_Exempt.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtBP_Exempt.Rows.Add(dr);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }
                case "BP_IncCredited":
                    {
                        sprSchBP_Sheet1.Cells[6, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_IncCredited.Clear();
                        System.Data.DataRow dr;
                        int loopTo35 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo35; i++)
                        {
                            dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtBP_IncCredited.Rows.Add(dr);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }
                case "OL_Sale":
                    {
                        sprOL_Sheet1.Cells[7, 2].Value = Conversion.Val(txtITRDetails.Text);
                        dtOL_Sale.Clear();
                        System.Data.DataRow dr;
                        int loopTo36 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo36; i++)
                        {
                            dr = dtOL_Sale.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtOL_Sale.Rows.Add(dr);
                        }

                        sprOL_Change(null, null);
                        break;
                    }
                case "OL_RecOth":
                    {
                        sprOL_Sheet1.Cells[9, 2].Value = Conversion.Val(txtITRDetails.Text);
                        dtOL_RecOth.Clear();
                        System.Data.DataRow dr;
                        int loopTo37 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo37; i++)
                        {
                            dr = dtOL_RecOth.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            dr["ITRType"] = "ITR-6";
                            dtOL_RecOth.Rows.Add(dr);
                        }

                        sprOL_Change(null, null);
                        break;
                    }
                case "OL_Payment":
                    {
                        sprOL_Sheet1.Cells[17, 2].Value = Conversion.Val(txtITRDetails.Text);
                        dtOL_Payment.Clear();
                        System.Data.DataRow dr;
                        int loopTo38 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo38; i++)
                        {
                            dr = dtOL_Payment.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            dr["ITRType"] = "ITR-6";
                            dtOL_Payment.Rows.Add(dr);
                        }

                        sprOL_Change(null, null);
                        break;
                    }
            }
        }
    }
}
