using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{
        #region "Event Section"

        private void btnITRDetails_Click(object sender, System.EventArgs e)
        {
            grbITRDetails.Visible = false;
            sprITRDetails_Change(null, null);
            string v1 = ITRDetailsTag;
            string v2 = v1;
            switch (v2)
            {
                case "LTCG_2a":
                    {
                        {
                            sprLTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(
                                sprITRDetails_Sheet1.Cells[0, 1].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value))));
                        }
                        dtLTCG_2a.Clear();
                        var loopTo = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo; i++)
                        {
                            var r = dtLTCG_2a.NewRow();
                            r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            r["AY"] = TPITRMod1.strAY;
                            r["Description"] = ITRDetailsTag;
                            r["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
                            dblLTCGFMV11UAE2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
                            r["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
                            dblLTCGFMV11UAE3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
                            r["ITRType"] = "ITR-5";
                            dtLTCG_2a.Rows.Add(r);
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

                case "STCG_2a":
                    {
                        {
                            sprSTCG_Sheet1.Cells[1, 4].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(
                                sprITRDetails_Sheet1.Cells[0, 1].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value))));
                        }
                        dtSTCG_2a.Clear();
                        var loopTo1 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                        for (i = 0; i <= loopTo1; i++)
                        {
                            var r = dtSTCG_2a.NewRow();
                            r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            r["AY"] = TPITRMod1.strAY;
                            r["Description"] = ITRDetailsTag;
                            r["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
                            dblSTCGFMV11UAE2 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 0].Value));
                            r["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
                            dblSTCGFMV11UAE3 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[0, 1].Value));
                            r["ITRType"] = "ITR-5";
                            dtSTCG_2a.Rows.Add(r);
                        }

                        sprSTCG_Change(null, null);
                        break;
                    }

                case "LTCG_DTAA":
                    {
                        break;
                    }

                case "STCG_DeemedCG":
                    {
                        var btnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0d)
                        {
                            btnCell.Text = "Details";
                            sprSTCG_Sheet1.Cells[53, 4].CellType = btnCell;
                            sprSTCG_Sheet1.Cells[53, 4].Value = 0;
                        }
                        else
                        {
                            btnCell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[53, 4].CellType = btnCell;
                            sprSTCG_Sheet1.Cells[53, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        {
                            dtSTCG_DeemedCG.Clear();
                            var loopTo4 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo4; i++)
                            {
                                var r = dtSTCG_DeemedCG.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                                r["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                                r["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                                r["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
                                r["ITRType"] = "ITR-5";
                                dtSTCG_DeemedCG.Rows.Add(r);
                            }
                        }

                        break;
                    }

                case "STCG_6FDed":
                    {
                        var btnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(txtITRDetails.Text) == 0d)
                        {
                            btnCell.Text = "Details";
                            sprSTCG_Sheet1.Cells[50, 4].CellType = btnCell;
                            sprSTCG_Sheet1.Cells[50, 4].Value = 0;
                        }
                        else
                        {
                            btnCell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                            sprSTCG_Sheet1.Cells[50, 4].CellType = btnCell;
                            sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
                        }

                        {
                            dtSTCG_6FDed.Clear();
                            var loopTo5 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo5; i++)
                            {
                                var r = dtSTCG_6FDed.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtSTCG_6FDed.Rows.Add(r);
                            }
                        }

                        break;
                    }

                case "STCG_Land":
                    {
                        {
                            dtSTCG_Land.Clear();
                            var loopTo6 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo6; i++)
                            {
                                var r = dtSTCG_Land.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                                r["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                                r["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                                r["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                                r["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                                r["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                                r["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                                r["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                                r["ITRType"] = "ITR-5";
                                dtSTCG_Land.Rows.Add(r);
                            }
                        }

                        break;
                    }

                case "STCG_LandDed":
                    {
                        for (int icol = 4, loopTo7 = sprSTCGLand_Sheet1.ColumnCount - 1; icol <= loopTo7; icol++)
                        {
                            var btnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double dbTotDed = 0d;
                            for (short ir = 0, loopTo8 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); ir <= loopTo8; ir++)
                            {
                                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[ir, 0].Value)) == icol - 3)
                                    dbTotDed += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[ir, 2].Value));
                            }

                            if (dbTotDed == 0d)
                            {
                                btnCell.Text = "Details";
                                sprSTCGLand_Sheet1.Cells[12, icol].CellType = btnCell;
                                sprSTCGLand_Sheet1.Cells[12, icol].Value = 0;
                            }
                            else
                            {
                                btnCell.Text = Conversions.ToString(dbTotDed);
                                sprSTCGLand_Sheet1.Cells[12, icol].CellType = btnCell;
                                sprSTCGLand_Sheet1.Cells[12, icol].Value = dbTotDed;
                            }
                        }

                        {
                            dtSTCG_LandDed.Clear();
                            var loopTo10 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo10; i++)
                            {
                                var r = dtSTCG_LandDed.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 0].Value));
                                r["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                                r["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 2].Value));
                                r["ITRType"] = "ITR-5";
                                dtSTCG_LandDed.Rows.Add(r);
                            }
                        }

                        sprSTCGLand_Change(null, null);
                        break;
                    }

                case "PL_TR_OOR":
                    {
                        sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtPL_TR_OOR.Clear();
                            var loopTo11 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo11; i++)
                            {
                                var r = dtPL_TR_OOR.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtPL_TR_OOR.Rows.Add(r);
                            }
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtPL_TR_ODE.Clear();
                            var loopTo12 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo12; i++)
                            {
                                var r = dtPL_TR_ODE.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtPL_TR_ODE.Rows.Add(r);
                            }
                        }

                        sprTrading_Change(null, null);
                        break;
                    }

                case "PL_AOI":
                    {
                        sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtPL_AOI.Clear();
                            var loopTo13 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo13; i++)
                            {
                                var r = dtPL_AOI.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtPL_AOI.Rows.Add(r);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_OthEx":
                    {
                        sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtPL_OthEx.Clear();
                            var loopTo14 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo14; i++)
                            {
                                var r = dtPL_OthEx.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtPL_OthEx.Rows.Add(r);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_BadD":
                    {
                        sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtPL_BadD.Clear();
                            var loopTo15 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo15; i++)
                            {
                                var r = dtPL_BadD.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtPL_BadD.Rows.Add(r);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_OthBadD":
                    {
                        sprPLAccount_Sheet1.Cells[85, 6].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtPL_OthBadD.Clear();
                            var loopTo16 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo16; i++)
                            {
                                var r = dtPL_OthBadD.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                                r["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                                r["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                                r["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                                r["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                                r["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                                r["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                                r["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                                r["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
                                r["ITRType"] = "ITR-5";
                                dtPL_OthBadD.Rows.Add(r);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "PL_44AE":
                    {
                        sprPLAccount_Sheet1.Cells[123, 6].Value = Conversion.Val(txtITRDetails.Text) - Conversion.Val(txtSalRemrtnToPartnerFirm.Text);
                        {
                            dtPL_44AE.Clear();
                            var loopTo17 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo17; i++)
                            {
                                var r = dtPL_44AE.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                                r["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                                r["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
                                r["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                                r["ITRType"] = "ITR-5";
                                dtPL_44AE.Rows.Add(r);
                            }
                        }

                        sprPLAccount_Change(null, null);
                        break;
                    }

                case "BP_Exempt":
                    {
                        sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtBP_Exempt.Clear();
                            var loopTo18 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo18; i++)
                            {
                                var r = dtBP_Exempt.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtBP_Exempt.Rows.Add(r);
                            }
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }

                case "BP_IncCredited":
                    {
                        sprITRDetails_Sheet1.Columns[0].Locked = false;
                        sprSchBP_Sheet1.Cells[6, 5].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtBP_IncCredited.Clear();
                            var loopTo19 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo19; i++)
                            {
                                var r = dtBP_IncCredited.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtBP_IncCredited.Rows.Add(r);
                            }
                        }

                        sprSchBP_Change(null, null);
                        break;
                    }

                case "LTCG_Improve":
                    {
                        for (short ICol = 4, loopTo2 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); ICol <= loopTo2; ICol++)
                        {
                            double dbTmpIA = 0d;
                            double dbTmpDed = 0d;
                            for (short i = 0, loopTo3 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo3; i++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[i, 0].Value, ICol - 3, false))
                                {
                                    dbTmpIA = dbTmpIA + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 1].Value));
                                    dbTmpDed += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 3].Value));
                                }
                            }

                            if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, ICol].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[17, ICol].Text))
                            {
                                if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, ICol].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, ICol].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                {
                                    sprLTCGLand_Sheet1.Cells[9, ICol].Value = dbTmpIA;
                                }
                                else
                                {
                                    sprLTCGLand_Sheet1.Cells[9, ICol].Value = dbTmpDed;
                                }
                            }
                        }

                        {
                            dtLTCG_Improve.Clear();
                            var loopTo4 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
                            for (short i = 0; i <= loopTo4; i++)
                            {
                                var r = dtLTCG_Improve.NewRow();
                                {
                                    var withBlock76 = r;
                                    withBlock76["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    withBlock76["AY"] = TPITRMod1.strAY;
                                    withBlock76["Description"] = ITRDetailsTag;
                                    withBlock76["Col1"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 0].Value));
                                    withBlock76["Col2"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 1].Value));
                                    withBlock76["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                                    withBlock76["Col4"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 3].Value));
                                    withBlock76["ITRType"] = "ITR-3";
                                }

                                dtLTCG_Improve.Rows.Add(r);
                            }
                        }

                        sprLTCGLand_Change(null, null);
                        break;
                    }

                case "LTCG_Land":
                    {
                        {
                            dtLTCG_Land.Clear();
                            var loopTo5 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo5; i++)
                            {
                                var r = dtLTCG_Land.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                                r["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
                                r["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
                                r["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
                                r["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                                r["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
                                r["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
                                r["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
                                r["ITRType"] = "ITR-5";
                                dtLTCG_Land.Rows.Add(r);
                            }
                        }

                        break;
                    }

                case "LTCG_9dDed":
                    {
                        sprLTCG_Sheet1.Cells[80, 4].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtLTCG_9dDed.Clear();
                            var loopTo6 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo6; i++)
                            {
                                var r = dtLTCG_9dDed.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
                                r["ITRType"] = "ITR-5";
                                dtLTCG_9dDed.Rows.Add(r);
                            }
                        }

                        sprLTCG_Change(null, null);
                        break;
                    }

                case "LTCG_DeemedInc":
                    {
                        sprLTCG_Sheet1.Cells[83, 4].Value = Conversion.Val(txtITRDetails.Text);
                        {
                            dtLTCG_DeemedInc.Clear();
                            var loopTo7 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo7; i++)
                            {
                                var r = dtLTCG_DeemedInc.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                                r["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 2].Value));
                                r["Col4"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 3].Value));
                                r["Col5"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 4].Value));
                                r["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
                                r["ITRType"] = "ITR-5";
                                dtLTCG_DeemedInc.Rows.Add(r);
                            }
                        }

                        break;
                    }

                case "LTCG_LandDed":
                    {
                        for (short ICol = 4, loopTo8 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); ICol <= loopTo8; ICol++)
                        {
                            var btnCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            double dbTotDed = 0d;
                            for (short ir = 0, loopTo9 = (short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1); ir <= loopTo9; ir++)
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[ir, 0].Value, ICol - 3, false))
                                    dbTotDed += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[ir, 2].Value));
                            }

                            if (dbTotDed == 0d)
                            {
                                btnCell.Text = "Details";
                                sprLTCGLand_Sheet1.Cells[13, ICol].CellType = btnCell;
                                sprLTCGLand_Sheet1.Cells[13, ICol].Value = 0;
                            }
                            else
                            {
                                btnCell.Text = Conversions.ToString(dbTotDed);
                                sprLTCGLand_Sheet1.Cells[13, ICol].CellType = btnCell;
                                sprLTCGLand_Sheet1.Cells[13, ICol].Value = dbTotDed;
                            }
                        }

                        {
                            dtLTCG_LandDed.Clear();
                            var loopTo10 = sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                            for (i = 0; i <= loopTo10; i++)
                            {
                                var r = dtLTCG_LandDed.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = ITRDetailsTag;
                                r["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
                                r["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
                                r["Col3"] = Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, 2].Value));
                                r["ITRType"] = "ITR-5";
                                dtLTCG_LandDed.Rows.Add(r);
                            }
                        }

                        sprLTCGLand_Change(null, null);
                        break;
                    }
            }
        }
        #endregion
    }
}
