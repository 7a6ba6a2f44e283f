using System;
using System.Data;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void btnITRDetails_Click(object sender, EventArgs e)
        {
            grbITRDetails.Visible = false;
            sprITRDetails_Change(null, null);

            switch (ITRDetailsTag)
            {
                case "LTCG_Improve":
                    {
                        for (short lastCol = (short)(sprLTCGLand_Sheet1.ColumnCount - 1), col = 4; col <= lastCol; col = (short)(col + 1))
                        {
                            double amt = 0.0d;
                            for (short lastRow = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = (short)(row + 1))
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[row, 0].Value, checked(col - 3), false))
                                {
                                    amt += Conversion.Val(sprITRDetails_Sheet1.Cells[row, 3].Value);
                                }
                            }
                            sprLTCGLand_Sheet1.Cells[8, col].Value = amt;
                        }

                        dtLTCG_Improve.Clear();
                        for (short lastRow = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = (short)(row + 1))
                        {
                            DataRow dr = dtLTCG_Improve.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value);
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 1].Value);
                            dr["Col3"] = sprITRDetails_Sheet1.Cells[row, 2].Text;
                            dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[row, 3].Value);
                            dr["ITRType"] = "ITR-2";
                            dtLTCG_Improve.Rows.Add(dr);
                        }
                        sprLTCGLand_Change(null, null);
                        break;
                    }
                case "LTCG_Land":
                    {
                        dtLTCG_Land.Clear();
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtLTCG_Land.NewRow();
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
                        sprSTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));

                        dtSTCG_2a.Clear();
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtSTCG_2a.NewRow();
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
                        sprLTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));

                        dtLTCG_2a.Clear();
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtLTCG_2a.NewRow();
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
                        sprLTCG_Sheet1.Cells[4, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }
                case "LTCG_3dDed":
                    {
                        sprLTCG_Sheet1.Cells[14, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }
                case "LTCG_4dDed":
                    {
                        sprLTCG_Sheet1.Cells[24, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }
                case "LTCG_5eDed":
                    {
                        sprLTCG_Sheet1.Cells[39, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }
                case "LTCG_6bDed":
                    {
                        sprLTCG_Sheet1.Cells[43, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }
                case "LTCG_7dDed":
                    {
                        sprLTCG_Sheet1.Cells[58, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }
                case "LTCG_8eDed":
                    {
                        sprLTCG_Sheet1.Cells[73, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(txtITRDetails.Text));
                        break;
                    }
                case "LTCG_9dDed":
                    {
                        sprLTCG_Sheet1.Cells[88, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[88, 4].Value), Conversion.Val(txtITRDetails.Text));

                        dtLTCG_9dDed.Clear();
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtLTCG_9dDed.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtLTCG_DeemedInc.NewRow();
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
                case "LTCG_LandDed":
                    {
                        for (short lastCol = (short)(sprLTCGLand_Sheet1.ColumnCount - 1), col = 4; col <= lastCol; col = (short)(col + 1))
                        {
                            var btnCellType = new ButtonCellType();
                            double amt = 0.0d;
                            for (short lastRow = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = (short)(row + 1))
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[row, 0].Value, checked(col - 3), false))
                                {
                                    amt += Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                                }
                            }

                            if (amt == 0.0d)
                            {
                                btnCellType.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[12, col].CellType = btnCellType;
                                sprLTCGLand_Sheet1.Cells[12, col].Value = 0;
                            }
                            else
                            {
                                btnCellType.Text = Conversions.ToString(amt);
                                sprLTCGLand_Sheet1.Cells[12, col].CellType = btnCellType;
                                sprLTCGLand_Sheet1.Cells[12, col].Value = amt;
                            }
                        }

                        dtLTCG_LandDed.Clear();
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtLTCG_LandDed.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtSTCG_DeemedCG.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtSTCG_6FDed.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtSTCG_Land.NewRow();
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
                        for (short lastCol = (short)(sprSTCGLand_Sheet1.ColumnCount - 1), col = 4; col <= lastCol; col = (short)(col + 1))
                        {
                            var btnCellType = new ButtonCellType();
                            double amt = 0.0d;
                            for (short lastRow = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), row = 0; row <= lastRow; row = (short)(row + 1))
                            {
                                if (Conversion.Val(sprITRDetails_Sheet1.Cells[row, 0].Value) == checked(col - 3))
                                {
                                    amt += Conversion.Val(sprITRDetails_Sheet1.Cells[row, 2].Value);
                                }
                            }

                            if (amt == 0.0d)
                            {
                                btnCellType.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, col].CellType = btnCellType;
                                sprSTCGLand_Sheet1.Cells[11, col].Value = 0;
                            }
                            else
                            {
                                btnCellType.Text = Conversions.ToString(amt);
                                sprSTCGLand_Sheet1.Cells[11, col].CellType = btnCellType;
                                sprSTCGLand_Sheet1.Cells[11, col].Value = amt;
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtSTCG_LandDed.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtBS_OthReserve.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPL_TR_OOR.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_TR_OOR.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPL_TR_ODE.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_TR_ODE.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPL_AOI.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_AOI.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPL_OthEx.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_OthEx.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPL_BadD.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_BadD.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPL_OthBadD.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_OthBadD.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPL_44AE.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_44AE.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_ItemsNotRecls.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtPLIAS_ItemsRecls.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtBP_Exempt.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtBP_IncCredited.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtOL_Sale.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtOL_RecOth.NewRow();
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
                        int loopTo = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            DataRow dr = dtOL_Payment.NewRow();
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
