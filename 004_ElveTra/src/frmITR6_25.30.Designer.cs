using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {

        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            sprITRDetails_Change(null, null);
            switch (ITRDetailsTag ?? "")
            {
                case "LTCG_Improve":
                    {
                        for (short j = (short)(sprLTCGLand_Sheet1.ColumnCount - 1), I = 4; I <= j; I++)
                        {
                            double dblImproveCost = 0d;
                            double dblImproveCostNew = 0d;
                            for (short k = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), F = 0; F <= k; F++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[F, 0].Value, I - 3, false))
                                {
                                    dblImproveCost += Conversion.Val(sprITRDetails_Sheet1.Cells[F, 3].Value);
                                    dblImproveCostNew += Conversion.Val(sprITRDetails_Sheet1.Cells[F, 1].Value);
                                }
                            }

                            sprLTCGLand_Sheet1.Cells[8, I].Value = dblImproveCost;
                            if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, I].Text))
                            {
                                if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, I].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                {
                                    sprLTCGLand_Sheet1.Cells[8, I].Value = dblImproveCostNew;
                                }
                                else
                                {
                                    sprLTCGLand_Sheet1.Cells[8, I].Value = dblImproveCost;
                                }
                            }
                        }
                        dtLTCG_Improve.Clear();
                        for (int i = 0, loopTo = sprITRDetails_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
                        {
                            DataRow drITRDetails = dtLTCG_Improve.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            drITRDetails["ITRType"] = "ITR-2";
                            dtLTCG_Improve.Rows.Add(drITRDetails);
                        }
                        sprLTCGLand_Change(null, null);
                        break;
                    }

                case "LTCG_Land":
                    {
                        dtLTCG_Land.Clear();
                        int loopTo1 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo1; i++)
                        {
                            DataRow drITRDetails = dtLTCG_Land.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            drITRDetails["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            drITRDetails["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            drITRDetails["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            drITRDetails["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            drITRDetails["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            drITRDetails["ITRType"] = "ITR-6";
                            dtLTCG_Land.Rows.Add(drITRDetails);
                        }

                        break;
                    }

                case "STCG_2a":
                    {
                        sprSTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value)));
                        dtSTCG_2a.Clear();
                        int loopTo2 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo2; i++)
                        {
                            DataRow drITRDetails = dtSTCG_2a.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            dblSTCGFMV11UAE2 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
                            dblSTCGFMV11UAE3 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtSTCG_2a.Rows.Add(drITRDetails);
                        }

                        sprSTCG_Change(null, null);
                        break;
                    }

                case "LTCG_2a":
                    {
                        sprLTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value)));
                        dtLTCG_2a.Clear();
                        int loopTo3 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo3; i++)
                        {
                            DataRow drITRDetails = dtLTCG_2a.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            dblLTCGFMV11UAE2 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[0, 1].Text;
                            dblLTCGFMV11UAE3 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
                            drITRDetails["ITRType"] = "ITR-3";
                            dtLTCG_2a.Rows.Add(drITRDetails);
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
                        sprLTCG_Sheet1.Cells[103, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[103, 4].Value), Conversion.Val(txtITRDetails.Text)));
                        dtLTCG_9dDed.Clear();
                        int loopTo4 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo4; i++)
                        {
                            DataRow drITRDetails = dtLTCG_9dDed.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtLTCG_9dDed.Rows.Add(drITRDetails);
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

                case "LTCG_DeemedInc":
                    {
                        sprLTCG_Sheet1.Cells[108, 4].Value = Conversion.Val(txtITRDetails.Text);
                        double dblDedYes = 0d;
                        double dblDedNo = 0d;
                        dtLTCG_DeemedInc.Clear();
                        int loopTo5 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo5; i++)
                        {
                            DataRow drITRDetails = dtLTCG_DeemedInc.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            drITRDetails["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
                            drITRDetails["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            drITRDetails["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            if (Operators.CompareString(sprITRDetails_Sheet1.Cells[i, 5].Text, "Yes", false) == 0)
                            {
                                dblDedYes += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            }
                            else
                            {
                                dblDedNo += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
                            }

                            drITRDetails["ITRType"] = "ITR-6";
                            dtLTCG_DeemedInc.Rows.Add(drITRDetails);
                        }

                        sprLTCG_Sheet1.Cells[108, 4].Value = dblDedYes;
                        sprLTCG_Sheet1.Cells[108, 5].Value = dblDedNo;
                        break;
                    }

                case "LTCG_LandDed":
                    {
                        for (short j = (short)(sprLTCGLand_Sheet1.ColumnCount - 1), I = 4; I <= j; I++)
                        {
                            FarPoint.Win.Spread.CellType.ButtonCellType p_bc = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double dblTemp = 0d;
                            for (short k = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), F = 0; F <= k; F++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[F, 0].Value, I - 3, false))
                                    dblTemp += Conversion.Val(sprITRDetails_Sheet1.Cells[F, 2].Value);
                            }

                            if (dblTemp == 0d)
                            {
                                p_bc.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[12, I].CellType = p_bc;
                                sprLTCGLand_Sheet1.Cells[12, I].Value = 0;
                            }
                            else
                            {
                                p_bc.Text = Conversions.ToString(dblTemp);
                                sprLTCGLand_Sheet1.Cells[12, I].CellType = p_bc;
                                sprLTCGLand_Sheet1.Cells[12, I].Value = dblTemp;
                            }
                        }

                        dtLTCG_LandDed.Clear();
                        int loopTo6 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo6; i++)
                        {
                            DataRow drITRDetails = dtLTCG_LandDed.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtLTCG_LandDed.Rows.Add(drITRDetails);
                        }

                        sprLTCGLand_Change(null, null);
                        break;
                    }

                case "STCG_DeemedCG":
                    {
                        sprSTCG_Sheet1.Cells[52, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtSTCG_DeemedCG.Clear();
                        int loopTo7 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo7; i++)
                        {
                            DataRow drITRDetails = dtSTCG_DeemedCG.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            drITRDetails["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtSTCG_DeemedCG.Rows.Add(drITRDetails);
                        }

                        break;
                    }

                case "STCG_6FDed":
                    {
                        sprSTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(txtITRDetails.Text);
                        dtSTCG_6FDed.Clear();
                        int loopTo8 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo8; i++)
                        {
                            DataRow drITRDetails = dtSTCG_6FDed.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtSTCG_6FDed.Rows.Add(drITRDetails);
                        }

                        break;
                    }

                case "STCG_Land":
                    {
                        dtSTCG_Land.Clear();
                        int loopTo9 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo9; i++)
                        {
                            DataRow drITRDetails = dtSTCG_Land.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            drITRDetails["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            drITRDetails["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            drITRDetails["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            drITRDetails["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            drITRDetails["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            drITRDetails["ITRType"] = "ITR-6";
                            dtSTCG_Land.Rows.Add(drITRDetails);
                        }

                        break;
                    }

                case "STCG_LandDed":
                    {
                        for (short j = (short)(sprSTCGLand_Sheet1.ColumnCount - 1), I = 4; I <= j; I++)
                        {
                            FarPoint.Win.Spread.CellType.ButtonCellType p_bc = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double dblTemp = 0d;
                            for (short k = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), F = 0; F <= k; F++)
                            {
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[F, 0].Value) == I - 3)
                                    dblTemp += Conversion.Val(sprITRDetails_Sheet1.Cells[F, 2].Value);
                            }

                            if (dblTemp == 0d)
                            {
                                p_bc.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, I].CellType = p_bc;
                                sprSTCGLand_Sheet1.Cells[11, I].Value = 0;
                            }
                            else
                            {
                                p_bc.Text = Conversions.ToString(dblTemp);
                                sprSTCGLand_Sheet1.Cells[11, I].CellType = p_bc;
                                sprSTCGLand_Sheet1.Cells[11, I].Value = dblTemp;
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        int loopTo10 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo10; i++)
                        {
                            DataRow drITRDetails = dtSTCG_LandDed.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtSTCG_LandDed.Rows.Add(drITRDetails);
                        }

                        sprSTCGLand_Change(null, null);
                        break;
                    }

                case "BS_OthReserve":
                    {
                        sprBalanceSheet_Sheet1.Cells[14, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBS_OthReserve.Clear();
                        int loopTo11 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo11; i++)
                        {
                            DataRow drITRDetails = dtBS_OthReserve.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtBS_OthReserve.Rows.Add(drITRDetails);
                        }

                        break;
                    }

                case "PL_TR_OOR":
                    {
                        sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_OOR.Clear();
                        int loopTo12 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo12; i++)
                        {
                            DataRow drITRDetails = dtPL_TR_OOR.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPL_TR_OOR.Rows.Add(drITRDetails);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                case "PLIAS_TR_OOR":
                    {
                        spr_Trading_Ind_Sheet1.Cells[4, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_TR_OOR.Clear();
                        int loopTo13 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo13; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_TR_OOR.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_TR_OOR.Rows.Add(drITRDetails);
                        }

                        spr_Trading_Ind_Change(null, null);
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_TR_ODE.Clear();
                        int loopTo14 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo14; i++)
                        {
                            DataRow drITRDetails = dtPL_TR_ODE.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPL_TR_ODE.Rows.Add(drITRDetails);
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                case "PLIAS_TR_ODE":
                    {
                        spr_Trading_Ind_Sheet1.Cells[25, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_TR_ODE.Clear();
                        int loopTo15 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo15; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_TR_ODE.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_TR_ODE.Rows.Add(drITRDetails);
                        }

                        spr_Trading_Ind_Change(null, null);
                        break;
                    }

                case "PL_AOI":
                    {
                        sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_AOI.Clear();
                        int loopTo16 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo16; i++)
                        {
                            DataRow drITRDetails = dtPL_AOI.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPL_AOI.Rows.Add(drITRDetails);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PLIAS_AOI":
                    {
                        sprIndPL_Sheet1.Cells[12, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_AOI.Clear();
                        int loopTo17 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo17; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_AOI.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_AOI.Rows.Add(drITRDetails);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }

                case "PL_OthEx":
                    {
                        sprPLAccount_Sheet1.Cells[82, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthEx.Clear();
                        int loopTo18 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo18; i++)
                        {
                            DataRow drITRDetails = dtPL_OthEx.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPL_OthEx.Rows.Add(drITRDetails);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PLIAS_OthEx":
                    {
                        sprIndPL_Sheet1.Cells[82, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_OthEx.Clear();
                        int loopTo19 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo19; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_OthEx.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_OthEx.Rows.Add(drITRDetails);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }

                case "PL_BadD":
                    {
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_BadD.Clear();
                        int loopTo20 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo20; i++)
                        {
                            DataRow drITRDetails = dtPL_BadD.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPL_BadD.Rows.Add(drITRDetails);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PLIAS_BadD":
                    {
                        sprIndPL_Sheet1.Cells[83, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_BadD.Clear();
                        int loopTo21 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo21; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_BadD.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_BadD.Rows.Add(drITRDetails);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }

                case "PL_OthBadD":
                    {
                        sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_OthBadD.Clear();
                        int loopTo22 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo22; i++)
                        {
                            DataRow drITRDetails = dtPL_OthBadD.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            drITRDetails["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            drITRDetails["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            drITRDetails["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            drITRDetails["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            drITRDetails["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            drITRDetails["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Value);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPL_OthBadD.Rows.Add(drITRDetails);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PLIAS_OthBadD":
                    {
                        sprIndPL_Sheet1.Cells[84, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_OthBadD.Clear();
                        int loopTo23 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo23; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_OthBadD.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                            drITRDetails["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            drITRDetails["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                            drITRDetails["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                            drITRDetails["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                            drITRDetails["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                            drITRDetails["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_OthBadD.Rows.Add(drITRDetails);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }

                case "PL_44AE":
                    {
                        sprPLAccount_Sheet1.Cells[109, 6].Value = Conversion.Val(txtITRDetails.Text);
                        dtPL_44AE.Clear();
                        int loopTo24 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo24; i++)
                        {
                            DataRow drITRDetails = dtPL_44AE.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            drITRDetails["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPL_44AE.Rows.Add(drITRDetails);
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PLIAS_44AE":
                    {
                        sprIndPL_Sheet1.Cells[127, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_44AE.Clear();
                        int loopTo25 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo25; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_44AE.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                            drITRDetails["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_44AE.Rows.Add(drITRDetails);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }

                case "PLIAS_ItemsNotRecls":
                    {
                        sprIndPL_Sheet1.Cells[115, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_ItemsNotRecls.Clear();
                        int loopTo26 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo26; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_ItemsNotRecls.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_ItemsNotRecls.Rows.Add(drITRDetails);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }

                case "PLIAS_ItemsRecls":
                    {
                        sprIndPL_Sheet1.Cells[123, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtPLIAS_ItemsRecls.Clear();
                        int loopTo27 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo27; i++)
                        {
                            DataRow drITRDetails = dtPLIAS_ItemsRecls.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtPLIAS_ItemsRecls.Rows.Add(drITRDetails);
                        }

                        sprIndPL_Change(null, null);
                        break;
                    }

                case "BP_Exempt":
                    {
                        sprSchBP_Sheet1.Cells[30, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_Exempt.Clear();
                        int loopTo28 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo28; i++)
                        {
                            DataRow drITRDetails = dtBP_Exempt.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtBP_Exempt.Rows.Add(drITRDetails);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }

                case "BP_IncCredited":
                    {
                        sprSchBP_Sheet1.Cells[6, 5].Value = Conversion.Val(txtITRDetails.Text);
                        dtBP_IncCredited.Clear();
                        int loopTo29 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo29; i++)
                        {
                            DataRow drITRDetails = dtBP_IncCredited.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtBP_IncCredited.Rows.Add(drITRDetails);
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }

                case "OL_Sale":
                    {
                        sprOL_Sheet1.Cells[7, 2].Value = Conversion.Val(txtITRDetails.Text);
                        dtOL_Sale.Clear();
                        int loopTo30 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo30; i++)
                        {
                            DataRow drITRDetails = dtOL_Sale.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtOL_Sale.Rows.Add(drITRDetails);
                        }

                        sprOL_Change(null, null);
                        break;
                    }

                case "OL_RecOth":
                    {
                        sprOL_Sheet1.Cells[9, 2].Value = Conversion.Val(txtITRDetails.Text);
                        dtOL_RecOth.Clear();
                        int loopTo31 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo31; i++)
                        {
                            DataRow drITRDetails = dtOL_RecOth.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                            drITRDetails["ITRType"] = "ITR-6";
                            dtOL_RecOth.Rows.Add(drITRDetails);
                        }

                        sprOL_Change(null, null);
                        break;
                    }

                case "OL_Payment":
                    {
                        sprOL_Sheet1.Cells[17, 2].Value = Conversion.Val(txtITRDetails.Text);
                        dtOL_Payment.Clear();
                        int loopTo32 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo32; i++)
                        {
                            DataRow drITRDetails = dtOL_Payment.NewRow();
                            drITRDetails["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drITRDetails["AY"] = TPITRMod1.strAY;
                            drITRDetails["Description"] = ITRDetailsTag;
                            drITRDetails["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                            drITRDetails["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                            drITRDetails["ITRType"] = "ITR-6";
                            dtOL_Payment.Rows.Add(drITRDetails);
                        }

                        sprOL_Change(null, null);
                        break;
                    }
            }
        }
    }
}
