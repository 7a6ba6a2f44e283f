using System;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        #region frmITR7U_25_Events (Form Events)

        private void btnITRDetails_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            double dblAmt = 0, dblAmtDef = 0;
            grbITRDetails.Visible = false;
            sprITRDetails_Change(null, null);
            string ITRDetailsTagtemp = ITRDetailsTag;
            switch (ITRDetailsTagtemp)
            {
                case "BS_OthRes":
                    {
                        dtBS_OthRes.Clear();
                        {
                            var withBlock = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo; i++)
                            {
                                DataRow dr = dtBS_OthRes.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock.Cells[i, 0].Text;
                                dr["Col2"] = withBlock.Cells[i, 1].Text;
                                dr["ITRType"] = "ITR-7";
                                dtBS_OthRes.Rows.Add(dr);
                            }
                        }
                        sprBalanceSheet_Sheet1.SetValue(7, 6, Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                case "ER_Expenses":
                    {
                        dtER_Expenses.Clear();
                        {
                            var withBlock1 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo1 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo1; i++)
                            {
                                DataRow dr = dtER_Expenses.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock1.Cells[i, 0].Text;
                                dr["Col2"] = withBlock1.Cells[i, 1].Text;
                                dr["ITRType"] = "ITR-7";
                                dtER_Expenses.Rows.Add(dr);
                            }
                        }
                        sprSchER_Sheet1.SetValue(15, 1, Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                case "BP_IncCredited":
                    {
                        dtBP_IncCredited.Clear();
                        {
                            var withBlock2 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo2 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo2; i++)
                            {
                                DataRow dr = dtBP_IncCredited.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock2.Cells[i, 0].Text;
                                dr["Col2"] = withBlock2.Cells[i, 1].Text;
                                dr["ITRType"] = "ITR-7";
                                dtBP_IncCredited.Rows.Add(dr);
                            }
                        }
                        sprSchBP_Sheet1.SetValue(4, 4, Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                case "BP_Exempt":
                    {
                        dtBP_Exempt.Clear();
                        {
                            var withBlock3 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo3 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo3; i++)
                            {
                                DataRow dr = dtBP_Exempt.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock3.Cells[i, 0].Text;
                                dr["Col2"] = withBlock3.Cells[i, 1].Text;
                                dr["ITRType"] = "ITR-7";
                                dtBP_Exempt.Rows.Add(dr);
                            }
                        }
                        sprSchBP_Sheet1.SetValue(9, 4, Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                case "BP_Expendebited":
                    {
                        dtBP_Expendebited.Clear();
                        {
                            var withBlock4 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo4 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo4; i++)
                            {
                                DataRow dr = dtBP_Expendebited.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock4.Cells[i, 0].Text;
                                dr["Col2"] = withBlock4.Cells[i, 1].Text;
                                dr["ITRType"] = "ITR-7";
                                dtBP_Expendebited.Rows.Add(dr);
                            }
                        }
                        sprSchBP_Sheet1.SetValue(12, 4, Conversion.Val(txtITRDetails.Text));
                        sprSchBP_Sheet1.SetValue(13, 4, Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                case "ER_OthInc":
                    {
                        dtER_OthInc.Clear();
                        {
                            var withBlock5 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo5 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo5; i++)
                            {
                                DataRow dr = dtER_OthInc.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock5.Cells[i, 0].Text;
                                dr["Col2"] = Conversion.Val(withBlock5.Cells[i, 1].Value);
                                dr["Col3"] = Conversion.Val(withBlock5.Cells[i, 2].Value);
                                dr["ITRType"] = "ITR-7";
                                dblAmt += Conversion.Val(withBlock5.Cells[i, 1].Value);
                                dblAmtDef += Conversion.Val(withBlock5.Cells[i, 2].Value);
                                dtER_OthInc.Rows.Add(dr);
                            }
                        }
                        sprSchER_Sheet1.SetValue(29, 1, dblAmt);
                        sprSchER_Sheet1.SetValue(29, 2, dblAmtDef);
                        sprSchER_Sheet1.SetValue(29, 3, dblAmt + dblAmtDef);
                        break;
                    }

                case "AI_OthInc":
                    {
                        dtAI_OthInc.Clear();
                        {
                            var withBlock6 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo6 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo6; i++)
                            {
                                DataRow dr = dtAI_OthInc.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock6.Cells[i, 0].Text;
                                dr["Col2"] = withBlock6.Cells[i, 1].Text;
                                dr["ITRType"] = "ITR-7";
                                dtAI_OthInc.Rows.Add(dr);
                            }
                        }
                        txtSchAIOthers.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                        break;
                    }

                case "LTCG_Improve":
                    {
                        DataRow dr;
                        for (short k = (short)(sprLTCGLand_Sheet1.ColumnCount - 1), l = 4; l <= k; l = (short)(l + 1))
                        {
                            double dblLTPropArt = 0;
                            for (short i = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)(j + 1))
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.GetValue(j, 0), l - 3, false))
                                    dblLTPropArt += Conversion.Val(sprITRDetails_Sheet1.GetValue(j, 3));
                            }
                            sprLTCGLand_Sheet1.SetValue(8, l, dblLTPropArt);
                        }

                        dtLTCG_Improve.Clear();
                        for (short i = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)(j + 1))
                        {
                            dr = dtLTCG_Improve.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = ITRDetailsTag;
                            dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.GetValue(j, 0));
                            dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.GetValue(j, 1));
                            dr["Col3"] = sprITRDetails_Sheet1.GetText(j, 2);
                            dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.GetValue(j, 3));
                            dr["ITRType"] = "ITR-2";
                            dtLTCG_Improve.Rows.Add(dr);
                        }

                        break;
                    }

                case "LTCG_Land":
                    {
                        dtLTCG_Land.Clear();
                        {
                            var withBlock7 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo7 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo7; i++)
                            {
                                DataRow dr = dtLTCG_Land.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock7.Cells[i, 0].Text;
                                dr["Col2"] = withBlock7.Cells[i, 1].Text;
                                dr["Col3"] = withBlock7.Cells[i, 2].Text;
                                dr["Col4"] = withBlock7.Cells[i, 3].Text;
                                dr["Col5"] = withBlock7.Cells[i, 4].Text;
                                dr["Col6"] = withBlock7.Cells[i, 5].Text;
                                dr["Col7"] = withBlock7.Cells[i, 6].Text;
                                dr["Col8"] = withBlock7.Cells[i, 7].Text;
                                dr["Col9"] = withBlock7.Cells[i, 8].Text;
                                dr["ITRType"] = "ITR-5";
                                dtLTCG_Land.Rows.Add(dr);
                            }
                        }

                        break;
                    }

                case "LTCG_2a":
                    {
                        sprLTCG_Sheet1.SetValue(1, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.GetValue(0, 0)) > Conversion.Val(sprITRDetails_Sheet1.GetValue(0, 1)), Conversion.Val(sprITRDetails_Sheet1.GetValue(
                                       0, 0)), Conversion.Val(sprITRDetails_Sheet1.GetValue(0, 1)))));
                        dtLTCG_2a.Clear();
                        {
                            var withBlock8 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo8 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo8; i++)
                            {
                                DataRow dr = dtLTCG_2a.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = Conversion.Val(withBlock8.Cells[0, 0].Value);
                                dr["Col2"] = withBlock8.Cells[0, 1].Text;
                                dr["ITRType"] = "ITR-7";
                                dtLTCG_2a.Rows.Add(dr);
                            }
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

                case "LTCG_2dDed":
                    {
                        sprLTCG_Sheet1.SetValue(4, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.GetValue(3, 4)), Conversion.Val(sprLTCG_Sheet1.GetValue(3, 4)), Conversion.Val(txtITRDetails.Text))));
                        dtLTCG_2dDed.Clear();
                        {
                            var withBlock9 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo9 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo9; i++)
                            {
                                DataRow dr = dtLTCG_2dDed.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock9.Cells[i, 0].Text;
                                dr["Col2"] = Conversion.Val(withBlock9.Cells[i, 1].Value);
                                dr["ITRType"] = "ITR-7";
                                dtLTCG_2dDed.Rows.Add(dr);
                            }
                        }

                        break;
                    }

                case "LTCG_3dDed":
                    {
                        sprLTCG_Sheet1.SetValue(14, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.GetValue(13, 4)), Conversion.Val(sprLTCG_Sheet1.GetValue(13, 4)), Conversion.Val(txtITRDetails.Text))));
                        break;
                    }

                case "LTCG_4dDed":
                    {
                        sprLTCG_Sheet1.SetValue(24, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.GetValue(23, 4)), Conversion.Val(sprLTCG_Sheet1.GetValue(23, 4)), Conversion.Val(txtITRDetails.Text))));
                        break;
                    }

                case "LTCG_5eDed":
                    {
                        sprLTCG_Sheet1.SetValue(39, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.GetValue(37, 4)), Conversion.Val(sprLTCG_Sheet1.GetValue(37, 4)), Conversion.Val(txtITRDetails.Text))));
                        break;
                    }

                case "LTCG_6bDed":
                    {
                        sprLTCG_Sheet1.SetValue(43, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.GetValue(42, 4)), Conversion.Val(sprLTCG_Sheet1.GetValue(42, 4)), Conversion.Val(txtITRDetails.Text))));
                        break;
                    }

                case "LTCG_7dDed":
                    {
                        sprLTCG_Sheet1.SetValue(58, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.GetValue(57, 4)), Conversion.Val(sprLTCG_Sheet1.GetValue(57, 4)), Conversion.Val(txtITRDetails.Text))));
                        break;
                    }

                case "LTCG_8eDed":
                    {
                        sprLTCG_Sheet1.SetValue(73, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.GetValue(71, 4)), Conversion.Val(sprLTCG_Sheet1.GetValue(71, 4)), Conversion.Val(txtITRDetails.Text))));
                        break;
                    }

                case "LTCG_10dDed":
                    {
                        sprLTCG_Sheet1.SetValue(73, 4, Conversion.Val(txtITRDetails.Text));
                        sprLTCG_Sheet1.SetValue(73, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.GetValue(72, 4)), Conversion.Val(sprLTCG_Sheet1.GetValue(72, 4)), Conversion.Val(txtITRDetails.Text))));
                        dtLTCG_10dDed.Clear();
                        {
                            var withBlock10 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo10 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo10; i++)
                            {
                                DataRow dr = dtLTCG_10dDed.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock10.Cells[i, 0].Text;
                                dr["Col2"] = Conversion.Val(withBlock10.Cells[i, 1].Text);
                                dr["ITRType"] = "ITR-7";
                                dtLTCG_10dDed.Rows.Add(dr);
                            }
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

                case "LTCG_DeemedInc":
                    {
                        sprLTCG_Sheet1.SetValue(76, 4, Conversion.Val(txtITRDetails.Text));
                        dtLTCG_DeemedInc.Clear();
                        double dblLTCGDeemedIncN = 0, dblLTCGDeemedIncO = 0;
                        dtLTCG_DeemedInc.Clear();
                        {
                            var withBlock11 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo11 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo11; i++)
                            {
                                DataRow dr = dtLTCG_DeemedInc.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock11.Cells[i, 0].Text;
                                dr["Col2"] = withBlock11.Cells[i, 1].Text;
                                dr["Col3"] = Conversion.Val(withBlock11.Cells[i, 2].Value);
                                dr["Col4"] = Conversion.Val(withBlock11.Cells[i, 3].Value);
                                dr["Col5"] = Conversion.Val(withBlock11.Cells[i, 4].Value);
                                dr["Col6"] = withBlock11.Cells[i, 5].Text;
                                if (withBlock11.Cells[i, 5].Text == "Yes")
                                {
                                    dblLTCGDeemedIncN += Conversion.Val(withBlock11.Cells[i, 4].Value);
                                }
                                else
                                {
                                    dblLTCGDeemedIncO += Conversion.Val(withBlock11.Cells[i, 4].Value);
                                }

                                dr["ITRType"] = "ITR-7";
                                dtLTCG_DeemedInc.Rows.Add(dr);
                            }
                        }

                        sprLTCG_Sheet1.SetValue(76, 4, dblLTCGDeemedIncN);
                        sprLTCG_Sheet1.SetValue(76, 5, dblLTCGDeemedIncO);
                        break;
                    }

                case "LTCG_DTAA":
                    {
                        break;
                    }

                case "LTCG_LandDed":
                    {
                        FarPoint.Win.Spread.CellType.ButtonCellType objButtonCellLTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        for (short k = (short)(sprLTCGLand_Sheet1.ColumnCount - 1), l = 4; l <= k; l = (short)(l + 1))
                        {
                            objButtonCellLTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double dblLTCGLandDed = 0;
                            for (short i = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)(j + 1))
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.GetValue(j, 0), l - 3, false))
                                    dblLTCGLandDed += Conversion.Val(sprITRDetails_Sheet1.GetValue(j, 2));
                            }

                            if (dblLTCGLandDed == 0.0d)
                            {
                                objButtonCellLTCG.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[12, (short)l].CellType = objButtonCellLTCG;
                                sprLTCGLand_Sheet1.SetValue(12, l, 0);
                            }
                            else
                            {
                                objButtonCellLTCG.Text = Conversions.ToString(dblLTCGLandDed);
                                sprLTCGLand_Sheet1.Cells[12, (short)l].CellType = objButtonCellLTCG;
                                sprLTCGLand_Sheet1.SetValue(12, l, dblLTCGLandDed);
                            }
                        }

                        dtLTCG_LandDed.Clear();
                        {
                            var withBlock12 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo12 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo12; i++)
                            {
                                DataRow dr = dtLTCG_LandDed.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock12.Cells[i, 0].Text;
                                dr["Col2"] = withBlock12.Cells[i, 1].Text;
                                dr["Col3"] = Conversion.Val(withBlock12.Cells[i, 2].Value);
                                dr["ITRType"] = "ITR-7";
                                dtLTCG_LandDed.Rows.Add(dr);
                            }
                        }

                        sprLTCGLand_Change(null, null);
                        break;
                    }

                case "STCG_DeemedCG":
                    {
                        FarPoint.Win.Spread.CellType.ButtonCellType objButtonCellSTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0.0d)
                        {
                            objButtonCellSTCG.Text = "Details";
                            sprSTCG_Sheet1.Cells[52, 4].CellType = objButtonCellSTCG;
                            sprSTCG_Sheet1.SetValue(52, 4, 0);
                        }
                        else
                        {
                            objButtonCellSTCG.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[52, 4].CellType = objButtonCellSTCG;
                            sprSTCG_Sheet1.SetValue(52, 4, Conversion.Val(txtITRDetails.Text));
                        }

                        dtSTCG_DeemedCG.Clear();
                        {
                            var withBlock13 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo13 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo13; i++)
                            {
                                DataRow dr = dtSTCG_DeemedCG.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock13.Cells[i, 0].Text;
                                dr["Col2"] = withBlock13.Cells[i, 1].Text;
                                dr["Col3"] = withBlock13.Cells[i, 2].Text;
                                dr["Col4"] = Conversion.Val(withBlock13.Cells[i, 3].Text);
                                dr["Col5"] = Conversion.Val(withBlock13.Cells[i, 4].Text);
                                dr["ITRType"] = "ITR-7";
                                dtSTCG_DeemedCG.Rows.Add(dr);
                            }
                        }

                        break;
                    }

                case "STCG_6FDed":
                    {
                        FarPoint.Win.Spread.CellType.ButtonCellType objButtonCellSTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0.0d)
                        {
                            objButtonCellSTCG.Text = "Details";
                            sprSTCG_Sheet1.Cells[49, 4].CellType = objButtonCellSTCG;
                            sprSTCG_Sheet1.SetValue(49, 4, 0);
                        }
                        else
                        {
                            objButtonCellSTCG.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[49, 4].CellType = objButtonCellSTCG;
                            sprSTCG_Sheet1.SetValue(49, 4, Conversion.Val(txtITRDetails.Text));
                        }

                        dtSTCG_6FDed.Clear();
                        {
                            var withBlock14 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo14 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo14; i++)
                            {
                                DataRow dr = dtSTCG_6FDed.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock14.Cells[i, 0].Text;
                                dr["Col2"] = Conversion.Val(withBlock14.Cells[i, 1].Text);
                                dr["ITRType"] = "ITR-7";
                                dtSTCG_6FDed.Rows.Add(dr);
                            }
                        }

                        break;
                    }

                case "STCG_Land":
                    {
                        dtSTCG_Land.Clear();
                        {
                            var withBlock15 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo15 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo15; i++)
                            {
                                DataRow dr = dtSTCG_Land.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = withBlock15.Cells[i, 0].Text;
                                dr["Col2"] = withBlock15.Cells[i, 1].Text;
                                dr["Col3"] = withBlock15.Cells[i, 2].Text;
                                dr["Col4"] = withBlock15.Cells[i, 3].Text;
                                dr["Col5"] = withBlock15.Cells[i, 4].Text;
                                dr["Col6"] = withBlock15.Cells[i, 5].Text;
                                dr["Col7"] = withBlock15.Cells[i, 6].Text;
                                dr["Col8"] = withBlock15.Cells[i, 7].Text;
                                dr["Col9"] = withBlock15.Cells[i, 8].Text;
                                dr["ITRType"] = "ITR-7";
                                dtSTCG_Land.Rows.Add(dr);
                            }
                        }

                        break;
                    }

                case "STCG_LandDed":
                    {
                        FarPoint.Win.Spread.CellType.ButtonCellType objButtonCellSTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        for (short k = (short)(sprSTCGLand_Sheet1.ColumnCount - 1), l = 4; l <= k; l = (short)(l + 1))
                        {
                            objButtonCellSTCG = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double dblSTCGLandDed = 0;
                            for (short i = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1), j = 0; j <= i; j = (short)(j + 1))
                            {
                                if (Conversion.Val(sprITRDetails_Sheet1.GetValue(j, 0)) == l - 3)
                                    dblSTCGLandDed += Conversion.Val(sprITRDetails_Sheet1.GetValue(j, 2));
                            }

                            if (dblSTCGLandDed == 0.0d)
                            {
                                objButtonCellSTCG.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[11, (short)l].CellType = objButtonCellSTCG;
                                sprSTCGLand_Sheet1.SetValue(11, l, 0);
                            }
                            else
                            {
                                objButtonCellSTCG.Text = Conversions.ToString(dblSTCGLandDed);
                                sprSTCGLand_Sheet1.Cells[11, (short)l].CellType = objButtonCellSTCG;
                                sprSTCGLand_Sheet1.SetValue(11, l, dblSTCGLandDed);
                            }
                        }

                        dtSTCG_LandDed.Clear();
                        {
                            var withBlock16 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo16 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo16; i++)
                            {
                                DataRow dr = dtSTCG_LandDed.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = Conversion.Val(withBlock16.Cells[i, 0].Value);
                                dr["Col2"] = withBlock16.Cells[i, 1].Text;
                                dr["Col3"] = Conversion.Val(withBlock16.Cells[i, 2].Value);
                                dr["ITRType"] = "ITR-7";
                                dtSTCG_LandDed.Rows.Add(dr);
                            }
                        }

                        sprSTCGLand_Change(null, null);
                        break;
                    }

                case "STCG_2a":
                    {
                        sprSTCG_Sheet1.SetValue(1, 4, RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.GetValue(0, 0)) > Conversion.Val(sprITRDetails_Sheet1.GetValue(0, 1)), Conversion.Val(sprITRDetails_Sheet1.GetValue(
                                       0, 0)), Conversion.Val(sprITRDetails_Sheet1.GetValue(0, 1)))));
                        dtSTCG_2a.Clear();
                        {
                            var withBlock17 = sprITRDetails_Sheet1;
                            i = 0;
                            int loopTo17 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo17; i++)
                            {
                                DataRow dr = dtSTCG_2a.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = ITRDetailsTag;
                                dr["Col1"] = Conversion.Val(withBlock17.Cells[0, 0].Value);
                                dr["Col2"] = withBlock17.Cells[0, 1].Text;
                                dr["ITRType"] = "ITR-7";
                                dtSTCG_2a.Rows.Add(dr);
                            }
                        }

                        sprSTCG_Change(null, null);
                        break;
                    }
            }
        }

        #endregion
    }
}
